Partial Public Class DrareLor
    Inherits UserControl

    ''' <summary>
    ''' Applies a theme to the list view: a theme name, a theme number or the caller's custom
    ''' colors. It picks the base colors, derives the crash, grid, header, ground and shade pens
    ''' from the back color, and replaces colors that are too dark or too light. It then stores the
    ''' effect options and recolors the form, the parent and the control. Pen parameters left as
    ''' Nothing make every .Color read on them raise.
    ''' </summary>
    Public Sub XI_ThemesBasic(Optional ByVal XIBackColor As Pen = Nothing, Optional ByVal XIHeadFontColor As Pen = Nothing, Optional ByVal XIRowFontColor As Pen = Nothing, Optional ByVal XIRowHighLight As Pen = Nothing, Optional ByVal XIMotionColor As Pen = Nothing, Optional ByVal ColorMainSource As Boolean = True, Optional ByVal ColorParentSource As Boolean = True, Optional ByVal XIListBackColor As Pen = Nothing, Optional ByVal ColorThemes As String = "2", Optional ByVal ColorSpread As Boolean = False, Optional ByVal BubbleHeads As Boolean = False, Optional ByVal BubbleControls As Boolean = False, Optional ByVal BubbleSelected As Boolean = False, Optional ByVal ColorMotion As Boolean = False, Optional ByVal GridBright As Boolean = False, Optional ByVal GridSpread As Boolean = False, Optional ByVal RoundCheckBox As Boolean = False, Optional ByVal ArenaBlokView As Integer = 0, Optional ByVal ArenaBlokIndex As Integer = 0, Optional ByVal ColorBurst As Integer = 0, Optional ByVal Calibration As Integer = 0, Optional ByVal XIHighFontColor As Pen = Nothing)
        ' Built only when GridBright is True, as a pen 9, 9 and 8 below the corrected highlight.
        ' Otherwise it stays Nothing.
        Dim XIGridBright As Pen
        ' Built only when GridBright is False, 20 below the corrected back color on each channel,
        ' with XI_GridWidth as its width.
        Dim XIGridNormal As Pen
        ' A scratch pen that carries a copy of the back color into CorrectColorLevels, so the
        ' theme pen itself is never handed over.
        Dim XIBackCorrect As Pen
        ' The scratch pen for the highlight check. It is reused later for the check on
        ' XI_ColorIndyHighlight.
        Dim XIHighCorrect As Pen
        ' The scratch pen for the header text check.
        Dim XIHeadCorrect As Pen
        ' The scratch pen for the row text check.
        Dim XIRowCorrect As Pen
        ' The scratch pen for the motion color check on XI_ColorAthena.
        Dim XIRowAthena As Pen
        ' Inside this method the name DrareLor refers to this local pen. At the end it holds the
        ' ground color with full alpha, and that color goes to the form, the parent and the
        ' control.
        Dim DrareLor As Pen
        ' If the XI_ThemesGet call in the numeric branch raises, that assignment is skipped and
        ' this starting value Default stays in place.
        Dim XIThemesCase As String = "Default"
        Dim XIRed As Integer
        Dim XIGreen As Integer
        Dim XIBlue As Integer
        ' Holds the highlight text color as text such as "255, 255, 255". Only whether it is empty
        ' decides which pen becomes XI_ColorTextHighlight.
        Dim XIHighlight As String
        ' Set to 246 just before the level checks. It is also the gray used when a header, row,
        ' highlight or motion color is judged too light.
        Dim XILight As Integer
        ' Set to 39 just before the level checks. It is also the gray used when a header, row,
        ' highlight or motion color is judged too dark.
        Dim XIDark As Integer
        ' Every statement below runs under On Error Resume Next. A Nothing pen, or a
        ' Color.FromArgb component outside 0 to 255, raises an error. The statement is then
        ' skipped and whatever it assigns keeps its previous value. A derived shade that overflows
        ' therefore leaves the earlier pen in place without any error.
        On Error Resume Next
        ' Runs before the theme name is resolved, so XI_ThemesGet and XI_ThemesCount are read only
        ' after it.
        XI_AddColorThemes()
        ' Both flags are cleared on every call. Only the Bralerio themes below set them again, and
        ' the crash-color branch after the theme Select depends on them.
        XI_ThemeWorld = False
        ' Cleared together with XI_ThemeWorld and set again only by the Bralerio cases. Nothing
        ' else in this method reads it.
        XI_ThemeWorldHead = False
        ' The current visibility is captured in XIChooseStart first, then BralerioTeck is hidden
        ' while the colors change.
        Dim XIChooseStart As Boolean = BralerioTeck.Visible
        ' Because errors are resumed, the matching restore on the last line runs even when earlier
        ' statements raise. A control that was visible at the start is therefore shown again.
        If XIChooseStart = True Then BralerioTeck.Visible = False
        ' A string whose value is from 1 to 9999 is treated as a theme number and resolved through
        ' XI_ThemesGet. Case Else uses the string itself as the theme name, or Default when it is
        ' empty.
        Select Case Val(ColorThemes)
            ' Val reads leading digits and ignores spaces. The default "2" and a string such as "
            ' 12" take this branch, and so does "12abc", which reaches XI_ThemesGet as the whole
            ' original string.
            Case Val(1) To Val(9999) : XIThemesCase = XI_ThemesGet(ColorThemes, True)
            ' Val gives 0 for text such as "LimeGreen", so a name lands here. "0", negative
            ' numbers and values above 9999 such as "10000" also land here and are kept as literal
            ' names, which then match no theme case.
            Case Else : If ColorThemes = "" Then XIThemesCase = "Default" Else XIThemesCase = ColorThemes
        End Select
        ' A theme index above the registered count resets the theme to Default, whichever branch
        ' resolved the name above.
        Select Case Val(XI_ThemesIndex)
            ' The test reads the field XI_ThemesIndex, not ColorThemes. So an explicit theme name
            ' is also reset to Default whenever that stored index is above the stored count, for
            ' example 12 against 10.
            Case Is > Val(XI_ThemesCount) : XIThemesCase = "Default"
        End Select
        ' The back color is read before the Custom check so it can be tested first. These three
        ' variables are reused later for the list back color.
        XIRed = XIBackColor.Color.R
        XIGreen = XIBackColor.Color.G
        XIBlue = XIBackColor.Color.B
        ' Custom keeps the caller's colors. Each of the five colors is checked with
        ' XI_CustomColor. A result of 0 for any one of them switches the whole theme to
        ' BuildColor, which the next Select fills in. A result of 1 rebuilds the pen from R, G and
        ' B only, so any alpha passed in becomes 255.
        Select Case LCase(XIThemesCase)
            ' Both sides are lowered, so "custom", "CUSTOM" and "Custom" all take this branch.
            Case LCase("Custom")
                ' Any XI_CustomColor result other than 0 or 1 leaves the back pen exactly as the
                ' caller passed it.
                Select Case XI_CustomColor(XIRed, XIGreen, XIBlue)
                    Case 0 : XIThemesCase = "BuildColor"
                    ' Reassigning the ByVal parameter replaces only this method's reference. The
                    ' caller's own variable still points at its original pen.
                    Case 1 : XIBackColor = New Pen(Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B))
                End Select
                ' The header, row, highlight and motion checks read their own pen's channels
                ' directly. XIRed, XIGreen and XIBlue are used only for the back color.
                Select Case XI_CustomColor(XIHeadFontColor.Color.R, XIHeadFontColor.Color.G, XIHeadFontColor.Color.B)
                    Case 0 : XIThemesCase = "BuildColor"
                    ' The rebuilt header pen keeps R, G and B, so 10,20,30 at half alpha becomes
                    ' 10,20,30 opaque.
                    Case 1 : XIHeadFontColor = New Pen(Color.FromArgb(XIHeadFontColor.Color.R, XIHeadFontColor.Color.G, XIHeadFontColor.Color.B))
                End Select
                ' A 0 here also sends the whole theme to BuildColor, even when the back and header
                ' colors passed.
                Select Case XI_CustomColor(XIRowFontColor.Color.R, XIRowFontColor.Color.G, XIRowFontColor.Color.B)
                    Case 0 : XIThemesCase = "BuildColor"
                    ' As with the header, only an explicit 1 replaces the local pen. Other results
                    ' leave it as given.
                    Case 1 : XIRowFontColor = New Pen(Color.FromArgb(XIRowFontColor.Color.R, XIRowFontColor.Color.G, XIRowFontColor.Color.B))
                End Select
                ' Results are checked one by one, so several 0 results simply set BuildColor
                ' again. The last switch has no extra effect.
                Select Case XI_CustomColor(XIRowHighLight.Color.R, XIRowHighLight.Color.G, XIRowHighLight.Color.B)
                    Case 0 : XIThemesCase = "BuildColor"
                    ' The highlight and motion colors go straight into member fields. Back, header
                    ' and row colors stay in locals until the shared correction steps below.
                    Case 1 : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIRowHighLight.Color.R, XIRowHighLight.Color.G, XIRowHighLight.Color.B))
                End Select
                ' The motion color is checked last among the five. A 1 writes it straight to
                ' XI_ColorAthena, where the later level check reads it.
                Select Case XI_CustomColor(XIMotionColor.Color.R, XIMotionColor.Color.G, XIMotionColor.Color.B)
                    Case 0 : XIThemesCase = "BuildColor"
                    ' If this check returns 0, XI_ColorAthena keeps its value until the BuildColor
                    ' case below replaces it with 235,237,237.
                    Case 1 : Me.XI_ColorAthena = New Pen(Color.FromArgb(XIMotionColor.Color.R, XIMotionColor.Color.G, XIMotionColor.Color.B))
                End Select
                ' Holds "Custom", or "BuildColor" if any check above switched the theme.
                Me.XI_ThemesName = XIThemesCase
        End Select
        ' Must run after the Custom step so that a switch to BuildColor there is picked up here.
        ' Both sides are lowered, so theme names match without regard to case. Custom, and any
        ' name not listed, matches no case here. The pens passed in or set above then go on
        ' unchanged to the level correction.
        Select Case LCase(XIThemesCase)
            ' Also reached directly when ColorThemes is the name "BuildColor", not only through a
            ' rejected custom color.
            Case LCase("BuildColor")
                ' Fallback for a rejected custom color. It overwrites all five colors, including
                ' the ones that passed the check.
                XIBackColor = New Pen(Color.FromArgb(243, 242, 244)) : XIHeadFontColor = New Pen(Color.FromArgb(67, 136, 177))
                ' BuildColor uses a light back of 243,242,244. Its derived crash colors are
                ' 233,232,234, 253,252,254 and 243,242,244.
                XIRowFontColor = New Pen(Color.FromArgb(40, 47, 68)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 230, 233))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(235, 237, 237))
                Me.XI_ThemesName = XIThemesCase
            ' Also the target of the out-of-range index fallback above.
            Case LCase("Default")
                ' Default has header and row text both 240,242,244 and a fixed motion color of
                ' 161,161,177. Its highlight is 149,149,179, which the grid and highlight examples
                ' below use.
                XIBackColor = New Pen(Color.FromArgb(135, 137, 157)) : XIHeadFontColor = New Pen(Color.FromArgb(240, 242, 244))
                XIRowFontColor = New Pen(Color.FromArgb(240, 242, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(149, 149, 179))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(161, 161, 177))
                Me.XI_ThemesName = XIThemesCase
            ' The five Classic themes share header text 70,76,92 and row text 60,66,82. They
            ' differ only in back, highlight and motion colors, all fixed.
            Case LCase("ClassicSmoke")
                XIBackColor = New Pen(Color.FromArgb(234, 236, 236)) : XIHeadFontColor = New Pen(Color.FromArgb(70, 76, 92))
                XIRowFontColor = New Pen(Color.FromArgb(60, 66, 82)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(226, 227, 230))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(238, 238, 239))
                Me.XI_ThemesName = XIThemesCase
            ' Back 243,243,243 gives crash colors 233,233,233, 253,253,253 and 243,243,243, the
            ' same for the three Classic themes that follow.
            Case LCase("ClassicFreeze")
                XIBackColor = New Pen(Color.FromArgb(243, 243, 243)) : XIHeadFontColor = New Pen(Color.FromArgb(70, 76, 92))
                XIRowFontColor = New Pen(Color.FromArgb(60, 66, 82)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(226, 233, 226))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(236, 238, 236))
                Me.XI_ThemesName = XIThemesCase
            ' Differs from ClassicFreeze only in highlight 226,226,233 and motion 236,236,238.
            Case LCase("ClassicAcross")
                XIBackColor = New Pen(Color.FromArgb(243, 243, 243)) : XIHeadFontColor = New Pen(Color.FromArgb(70, 76, 92))
                XIRowFontColor = New Pen(Color.FromArgb(60, 66, 82)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(226, 226, 233))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(236, 236, 238))
                Me.XI_ThemesName = XIThemesCase
            ' The one Classic theme with fully gray highlight and motion colors, 225,225,225 and
            ' 236,236,236.
            Case LCase("ClassicDried")
                XIBackColor = New Pen(Color.FromArgb(243, 243, 243)) : XIHeadFontColor = New Pen(Color.FromArgb(70, 76, 92))
                XIRowFontColor = New Pen(Color.FromArgb(60, 66, 82)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(225, 225, 225))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(236, 236, 236))
                Me.XI_ThemesName = XIThemesCase
            ' Highlight 227,225,225 and motion 238,237,236 lean slightly warm against the same
            ' 243,243,243 back.
            Case LCase("ClassicOccas")
                XIBackColor = New Pen(Color.FromArgb(243, 243, 243)) : XIHeadFontColor = New Pen(Color.FromArgb(70, 76, 92))
                XIRowFontColor = New Pen(Color.FromArgb(60, 66, 82)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(227, 225, 225))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(238, 237, 236))
                Me.XI_ThemesName = XIThemesCase
            ' The four Craft themes share back 222,222,223, text 46,46,46 and highlight
            ' 244,244,244. Only the motion color differs. Crash colors are 212,212,213,
            ' 232,232,233 and 222,222,223.
            Case LCase("CraftBlue")
                XIBackColor = New Pen(Color.FromArgb(222, 222, 223)) : XIHeadFontColor = New Pen(Color.FromArgb(46, 46, 46))
                XIRowFontColor = New Pen(Color.FromArgb(46, 46, 46)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(244, 244, 244))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(127, 162, 179))
                Me.XI_ThemesName = XIThemesCase
            ' Same as CraftBlue except a motion color of 127,172,179.
            Case LCase("CraftGreen")
                XIBackColor = New Pen(Color.FromArgb(222, 222, 223)) : XIHeadFontColor = New Pen(Color.FromArgb(46, 46, 46))
                XIRowFontColor = New Pen(Color.FromArgb(46, 46, 46)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(244, 244, 244))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(127, 172, 179))
                Me.XI_ThemesName = XIThemesCase
            ' Same as CraftBlue except a motion color of 157,162,179.
            Case LCase("CraftPurple")
                XIBackColor = New Pen(Color.FromArgb(222, 222, 223)) : XIHeadFontColor = New Pen(Color.FromArgb(46, 46, 46))
                XIRowFontColor = New Pen(Color.FromArgb(46, 46, 46)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(244, 244, 244))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(157, 162, 179))
                Me.XI_ThemesName = XIThemesCase
            ' Same as CraftBlue except a motion color of 167,172,179.
            Case LCase("CraftGray")
                XIBackColor = New Pen(Color.FromArgb(222, 222, 223)) : XIHeadFontColor = New Pen(Color.FromArgb(46, 46, 46))
                XIRowFontColor = New Pen(Color.FromArgb(46, 46, 46)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(244, 244, 244))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(167, 172, 179))
                Me.XI_ThemesName = XIThemesCase
            ' With back 245,245,245 the header back is 240,240,240, the ground 235,235,235, bright
            ' 253,253,253 and the normal grid 225,225,225.
            Case LCase("StudioWhite")
                XIBackColor = New Pen(Color.FromArgb(245, 245, 245)) : XIHeadFontColor = New Pen(Color.FromArgb(89, 89, 99))
                XIRowFontColor = New Pen(Color.FromArgb(89, 89, 99)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 240, 243))
                ' The motion color is derived from the back color assigned on the line above, so
                ' it must stay after that assignment. 245,245,245 plus 4,5,4 gives 249,250,249.
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 5, XIBackColor.Color.B + 4))
                Me.XI_ThemesName = XIThemesCase
            ' Back 239,238,240 plus 3 on each channel gives a motion color of 242,241,243.
            Case LCase("StudioSmoke")
                XIBackColor = New Pen(Color.FromArgb(239, 238, 240)) : XIHeadFontColor = New Pen(Color.FromArgb(89, 89, 99))
                XIRowFontColor = New Pen(Color.FromArgb(89, 89, 99)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 240, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Back 237,237,240 plus 4,3,4 gives a motion color of 241,240,244.
            Case LCase("StudioBlue")
                XIBackColor = New Pen(Color.FromArgb(237, 237, 240)) : XIHeadFontColor = New Pen(Color.FromArgb(89, 89, 99))
                XIRowFontColor = New Pen(Color.FromArgb(89, 89, 99)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 3, XIBackColor.Color.B + 4))
                Me.XI_ThemesName = XIThemesCase
            ' Back 234,234,234 plus 5 on each channel gives a motion color of 239,239,239.
            Case LCase("StudioGray")
                XIBackColor = New Pen(Color.FromArgb(234, 234, 234)) : XIHeadFontColor = New Pen(Color.FromArgb(89, 89, 99))
                XIRowFontColor = New Pen(Color.FromArgb(89, 89, 99)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 5, XIBackColor.Color.G + 5, XIBackColor.Color.B + 5))
                Me.XI_ThemesName = XIThemesCase
            ' The crash color 10 above the back is 255,255,255, still in range. A back channel of
            ' 246 or more would make that assignment raise and be skipped.
            Case LCase("CartyWhite")
                XIBackColor = New Pen(Color.FromArgb(245, 245, 245)) : XIHeadFontColor = New Pen(Color.FromArgb(55, 55, 85))
                XIRowFontColor = New Pen(Color.FromArgb(55, 55, 55)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                ' Offsets of 0 make the motion color equal to the back color, 245,245,245.
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 0, XIBackColor.Color.G + 0, XIBackColor.Color.B + 0))
                Me.XI_ThemesName = XIThemesCase
            ' Motion equals the back, 240,240,240, and the ground is 230,230,230.
            Case LCase("CartySoft")
                XIBackColor = New Pen(Color.FromArgb(240, 240, 240)) : XIHeadFontColor = New Pen(Color.FromArgb(55, 55, 85))
                XIRowFontColor = New Pen(Color.FromArgb(55, 55, 55)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 0, XIBackColor.Color.G + 0, XIBackColor.Color.B + 0))
                Me.XI_ThemesName = XIThemesCase
            ' Back 237,237,237 plus 3 gives a motion color of 240,240,240.
            Case LCase("CartyTone")
                XIBackColor = New Pen(Color.FromArgb(237, 237, 237)) : XIHeadFontColor = New Pen(Color.FromArgb(55, 55, 85))
                XIRowFontColor = New Pen(Color.FromArgb(55, 55, 55)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Every color is fixed here. The motion color is 238,238,239 whatever the back color
            ' is.
            Case LCase("CartySilke")
                XIBackColor = New Pen(Color.FromArgb(244, 244, 244)) : XIHeadFontColor = New Pen(Color.FromArgb(48, 104, 192))
                XIRowFontColor = New Pen(Color.FromArgb(51, 51, 75)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 240, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(238, 238, 239))
                Me.XI_ThemesName = XIThemesCase
            ' The three Xray themes share back 48,47,53 and text 231,230,244. Crash colors are
            ' 38,37,43, 58,57,63 and 48,47,53, and the strong shade is 13,12,18.
            Case LCase("XrayBlue")
                XIBackColor = New Pen(Color.FromArgb(48, 47, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(96, 114, 139))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(86, 106, 120))
                Me.XI_ThemesName = XIThemesCase
            ' Same back and text as XrayBlue, with highlight 45,115,125 and motion 76,103,111.
            Case LCase("XrayGreen")
                XIBackColor = New Pen(Color.FromArgb(48, 47, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(45, 115, 125))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(76, 103, 111))
                Me.XI_ThemesName = XIThemesCase
            ' Same back and text as XrayBlue, with highlight 139,99,108 and motion 120,82,90.
            Case LCase("XrayRed")
                XIBackColor = New Pen(Color.FromArgb(48, 47, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(139, 99, 108))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(120, 82, 90))
                Me.XI_ThemesName = XIThemesCase
            Case LCase("LimeGreen")
                XIBackColor = New Pen(Color.FromArgb(105, 130, 60)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                ' Highlight and motion colors follow the back color. 105,130,60 gives a highlight
                ' of 135,160,90 and a motion color of 111,136,66. Most later themes use the same
                ' pattern with their own offsets.
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 6, XIBackColor.Color.G + 6, XIBackColor.Color.B + 6))
                ' The stored name keeps the caller's casing: "limegreen" matches this case and is
                ' saved as "limegreen".
                Me.XI_ThemesName = XIThemesCase
            ' Back 154,99,60 gives highlight 184,129,90 and motion 160,105,66.
            Case LCase("LimeOrange")
                XIBackColor = New Pen(Color.FromArgb(154, 99, 60)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 6, XIBackColor.Color.G + 6, XIBackColor.Color.B + 6))
                Me.XI_ThemesName = XIThemesCase
            ' Back 60,109,145 gives highlight 90,139,175 and motion 66,115,151.
            Case LCase("LimeBlue")
                XIBackColor = New Pen(Color.FromArgb(60, 109, 145)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 6, XIBackColor.Color.G + 6, XIBackColor.Color.B + 6))
                Me.XI_ThemesName = XIThemesCase
            ' The Strong themes add 30 for the highlight and 10 for the motion color. Back
            ' 123,81,81 gives 153,111,111 and 133,91,91.
            Case LCase("StrongRed")
                XIBackColor = New Pen(Color.FromArgb(123, 81, 81)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 81,81,123 gives highlight 111,111,153 and motion 91,91,133.
            Case LCase("StrongBlue")
                XIBackColor = New Pen(Color.FromArgb(81, 81, 123)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 81,123,81 gives highlight 111,153,111 and motion 91,133,91.
            Case LCase("StrongGreen")
                XIBackColor = New Pen(Color.FromArgb(81, 123, 81)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 30, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,59 with offsets 30,25,25 gives highlight 80,75,84. Offsets 10,5,9 give
            ' motion 60,55,68.
            Case LCase("CobraBlack")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 59)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 5, XIBackColor.Color.B + 9))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,75 gives highlight 75,80,102 and motion 55,55,85.
            Case LCase("CobraBlue")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 75)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 30, XIBackColor.Color.B + 27))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 5, XIBackColor.Color.G + 5, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 70,50,50 gives highlight 98,75,75 and motion 78,55,55.
            Case LCase("CobraRed")
                XIBackColor = New Pen(Color.FromArgb(70, 50, 50)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 5, XIBackColor.Color.B + 5))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,70,50 gives highlight 75,98,75 and motion 55,78,55.
            Case LCase("CobraGreen")
                XIBackColor = New Pen(Color.FromArgb(50, 70, 50)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 28, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 5, XIBackColor.Color.G + 8, XIBackColor.Color.B + 5))
                Me.XI_ThemesName = XIThemesCase
            ' Back 75,55,85 gives highlight 95,70,105 and motion 85,60,90.
            Case LCase("BarcuPurple")
                XIBackColor = New Pen(Color.FromArgb(75, 55, 85)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 15, XIBackColor.Color.B + 20))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 5, XIBackColor.Color.B + 5))
                Me.XI_ThemesName = XIThemesCase
            ' Back 55,46,85 gives highlight 75,61,107 and motion 65,51,95. Its strong shade 35
            ' below is 20,11,50.
            Case LCase("BarcuBlue")
                XIBackColor = New Pen(Color.FromArgb(55, 46, 85)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 15, XIBackColor.Color.B + 22))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 5, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 46,46,60 gives highlight 64,64,84 and motion 56,53,70. The strong shade is
            ' 11,11,25.
            Case LCase("BarcuBlack")
                XIBackColor = New Pen(Color.FromArgb(46, 46, 60)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 18, XIBackColor.Color.G + 18, XIBackColor.Color.B + 24))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 7, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 70,75,99 gives highlight 90,95,127 and motion 85,90,114.
            Case LCase("EastBlue")
                XIBackColor = New Pen(Color.FromArgb(70, 75, 99)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 20, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 64,60,79 gives highlight 88,80,107 and motion 79,75,94.
            Case LCase("EastPurple")
                XIBackColor = New Pen(Color.FromArgb(64, 60, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 24, XIBackColor.Color.G + 20, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 78,89,86 gives highlight 98,114,110 and motion 93,104,101.
            Case LCase("EastGreen")
                XIBackColor = New Pen(Color.FromArgb(78, 89, 86)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 25, XIBackColor.Color.B + 24))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 234,234,237 plus 3 gives a motion color of 237,237,240. The three Silver themes
            ' share the text colors 50,71,111 and 45,45,81.
            Case LCase("SilverLight")
                XIBackColor = New Pen(Color.FromArgb(234, 234, 237)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 81)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Back 230,230,233 gives a motion color of 233,233,236.
            Case LCase("SilverSoft")
                XIBackColor = New Pen(Color.FromArgb(230, 230, 233)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 81)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Back 227,227,230 gives a motion color of 230,230,233.
            Case LCase("SilverTone")
                XIBackColor = New Pen(Color.FromArgb(227, 227, 230)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 81)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 3, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            Case LCase("SnowWorld")
                XIBackColor = New Pen(Color.FromArgb(245, 245, 245)) : XIHeadFontColor = New Pen(Color.FromArgb(95, 95, 95))
                XIRowFontColor = New Pen(Color.FromArgb(46, 46, 55)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                ' Offsets may be negative: 245,245,245 minus 3,3,1 gives 242,242,244.
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R - 3, XIBackColor.Color.G - 3, XIBackColor.Color.B - 1))
                Me.XI_ThemesName = XIThemesCase
            ' Back 245,245,245 minus 7 gives a motion color of 238,238,238, darker than the back.
            Case LCase("SnowWash")
                XIBackColor = New Pen(Color.FromArgb(245, 245, 245)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R - 7, XIBackColor.Color.G - 7, XIBackColor.Color.B - 7))
                Me.XI_ThemesName = XIThemesCase
            ' Back 239,239,238 plus 4 gives a motion color of 243,243,242.
            Case LCase("GlobeLight")
                XIBackColor = New Pen(Color.FromArgb(239, 239, 238)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
                Me.XI_ThemesName = XIThemesCase
            ' Back 236,236,236 plus 4 gives a motion color of 240,240,240.
            Case LCase("GlobeSoft")
                XIBackColor = New Pen(Color.FromArgb(236, 236, 236)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
                Me.XI_ThemesName = XIThemesCase
            ' Back 230,230,230 plus 4 gives a motion color of 234,234,234.
            Case LCase("GlobeTone")
                XIBackColor = New Pen(Color.FromArgb(230, 230, 230)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(234, 237, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
                Me.XI_ThemesName = XIThemesCase
            ' Back 226,225,230 plus 7 gives a motion color of 233,232,237.
            Case LCase("RoyalGray")
                XIBackColor = New Pen(Color.FromArgb(226, 225, 230)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 232, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 7, XIBackColor.Color.G + 7, XIBackColor.Color.B + 7))
                Me.XI_ThemesName = XIThemesCase
            ' Back 226,225,237 plus 7 gives a motion color of 233,232,244.
            Case LCase("RoyalBlue")
                XIBackColor = New Pen(Color.FromArgb(226, 225, 237)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 232, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 7, XIBackColor.Color.G + 7, XIBackColor.Color.B + 7))
                Me.XI_ThemesName = XIThemesCase
            ' Back 221,220,227 plus 7 gives a motion color of 228,227,234.
            Case LCase("RoyalTone")
                XIBackColor = New Pen(Color.FromArgb(221, 220, 227)) : XIHeadFontColor = New Pen(Color.FromArgb(50, 71, 111))
                XIRowFontColor = New Pen(Color.FromArgb(45, 45, 61)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(230, 232, 243))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 7, XIBackColor.Color.G + 7, XIBackColor.Color.B + 7))
                Me.XI_ThemesName = XIThemesCase
            ' The one dark Royal theme. Back 65,65,77 gives highlight 100,90,107 and motion
            ' 80,80,95.
            Case LCase("RoyalDark")
                XIBackColor = New Pen(Color.FromArgb(65, 65, 77)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 25, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 18))
                Me.XI_ThemesName = XIThemesCase
            ' Back 95,70,115 gives highlight 130,90,145 and motion 103,75,123.
            Case LCase("MayaPurple")
                XIBackColor = New Pen(Color.FromArgb(95, 70, 115)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 20, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 5, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' The highlight is a fixed 126,128,164. The motion color is back plus 10, which is
            ' 91,94,135.
            Case LCase("MayaBlue")
                XIBackColor = New Pen(Color.FromArgb(81, 84, 125)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 60,60,79 gives highlight 90,80,107 and motion 68,65,87.
            Case LCase("MayaBlack")
                XIBackColor = New Pen(Color.FromArgb(60, 60, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 20, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 5, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 112,108,149 gives highlight 134,130,181 and motion 122,124,159.
            Case LCase("CoopBlue")
                XIBackColor = New Pen(Color.FromArgb(112, 108, 149)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 22, XIBackColor.Color.G + 22, XIBackColor.Color.B + 32))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 16, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 129,129,139 gives highlight 151,151,171 and motion 139,145,149.
            Case LCase("CoopGray")
                XIBackColor = New Pen(Color.FromArgb(129, 129, 139)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 22, XIBackColor.Color.G + 22, XIBackColor.Color.B + 32))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 16, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 69,68,82 gives highlight 104,93,107 and motion 84,71,85.
            Case LCase("HouseSimtek")
                XIBackColor = New Pen(Color.FromArgb(69, 68, 82)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 3, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Back 69,65,85 gives highlight 94,90,110 and motion 78,68,90.
            Case LCase("HouseLouvain")
                XIBackColor = New Pen(Color.FromArgb(69, 65, 85)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 9, XIBackColor.Color.G + 3, XIBackColor.Color.B + 5))
                Me.XI_ThemesName = XIThemesCase
            ' Back 75,75,95 gives highlight 110,100,120 and motion 90,90,110.
            Case LCase("HouseWheel")
                XIBackColor = New Pen(Color.FromArgb(75, 75, 95)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 68,65,82 gives highlight 93,94,107 and motion 83,78,85.
            Case LCase("HouseSilent")
                XIBackColor = New Pen(Color.FromArgb(68, 65, 82)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 29, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 13, XIBackColor.Color.B + 3))
                Me.XI_ThemesName = XIThemesCase
            ' Back 85,75,95 gives highlight 110,100,124 and motion 100,88,108.
            Case LCase("HouseVally")
                XIBackColor = New Pen(Color.FromArgb(85, 75, 95)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Same back as HouseWheel but different offsets: highlight 104,100,124 and motion
            ' 85,88,108.
            Case LCase("HouseMira")
                XIBackColor = New Pen(Color.FromArgb(75, 75, 95)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 25, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,59 gives highlight 79,85,88 and motion 60,66,72.
            Case LCase("HouseDark")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 59)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 35, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 16, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 45,45,56 gives highlight 75,90,91 and motion 55,55,69. The strong shade is
            ' 10,10,21.
            Case LCase("MediaBlack")
                XIBackColor = New Pen(Color.FromArgb(45, 45, 56)) : XIHeadFontColor = New Pen(Color.FromArgb(191, 207, 235))
                XIRowFontColor = New Pen(Color.FromArgb(191, 207, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 45, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,70 gives highlight 80,85,115 and motion 60,60,83.
            Case LCase("MediaSoft")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 70)) : XIHeadFontColor = New Pen(Color.FromArgb(191, 207, 235))
                XIRowFontColor = New Pen(Color.FromArgb(191, 207, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 35, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 60,60,80 gives highlight 90,105,125 and motion 70,70,93.
            Case LCase("MediaLight")
                XIBackColor = New Pen(Color.FromArgb(60, 60, 80)) : XIHeadFontColor = New Pen(Color.FromArgb(191, 207, 235))
                XIRowFontColor = New Pen(Color.FromArgb(191, 207, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 45, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' The header and row text colors are the reverse of MediaTurn. Back 55,54,78 gives
            ' highlight 85,89,123 and motion 67,72,92.
            Case LCase("MediaMix")
                XIBackColor = New Pen(Color.FromArgb(55, 54, 78)) : XIHeadFontColor = New Pen(Color.FromArgb(188, 162, 127))
                XIRowFontColor = New Pen(Color.FromArgb(191, 207, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 35, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 18, XIBackColor.Color.B + 14))
                Me.XI_ThemesName = XIThemesCase
            ' Same back and highlight as MediaMix. The motion color is back plus 12, which is
            ' 67,66,90.
            Case LCase("MediaTurn")
                XIBackColor = New Pen(Color.FromArgb(55, 54, 78)) : XIHeadFontColor = New Pen(Color.FromArgb(191, 207, 235))
                XIRowFontColor = New Pen(Color.FromArgb(188, 162, 127)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 35, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 76,78,98 gives highlight 101,103,126 and motion 86,90,114.
            Case LCase("LeonoBlue")
                XIBackColor = New Pen(Color.FromArgb(76, 78, 98)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
            ' Back 78,96,88 gives highlight 103,124,113 and motion 88,110,98.
            Case LCase("LeonoGreen")
                XIBackColor = New Pen(Color.FromArgb(78, 96, 88)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 28, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 14, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 84,58,62 gives highlight 109,83,87 and motion 94,70,78.
            Case LCase("LeonoRed")
                XIBackColor = New Pen(Color.FromArgb(84, 58, 62)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
            ' Back 86,84,80 gives highlight 114,109,108 and motion 98,96,92.
            Case LCase("LeonoBrown")
                XIBackColor = New Pen(Color.FromArgb(86, 84, 80)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 25, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 86,70,88 gives highlight 114,95,116 and motion 98,82,100.
            Case LCase("LeonoPurple")
                XIBackColor = New Pen(Color.FromArgb(86, 70, 88)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 25, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 55,55,70 gives highlight 80,80,95 and motion 71,67,84.
            Case LCase("LeonoBlack")
                XIBackColor = New Pen(Color.FromArgb(55, 55, 70)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 16, XIBackColor.Color.G + 12, XIBackColor.Color.B + 14))
                Me.XI_ThemesName = XIThemesCase
            ' Back 52,50,90 gives highlight 77,75,115 and motion 62,62,100.
            Case LCase("CubeBlue")
                XIBackColor = New Pen(Color.FromArgb(52, 50, 90)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 90,50,52 gives highlight 115,75,77 and motion 102,60,62.
            Case LCase("CubeRed")
                XIBackColor = New Pen(Color.FromArgb(90, 50, 52)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,90,52 gives highlight 75,115,77 and motion 60,102,62.
            Case LCase("CubeGreen")
                XIBackColor = New Pen(Color.FromArgb(50, 90, 52)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 25))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 45,88,150 gives highlight 80,123,192 and motion 55,100,165. The strong shade is
            ' 10,53,115.
            Case LCase("HighlandBlue")
                XIBackColor = New Pen(Color.FromArgb(45, 88, 150)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 42))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,80 gives highlight 77,80,108 and motion 60,62,93.
            Case LCase("WaveBlue")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 80)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 27, XIBackColor.Color.G + 30, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' The highlight is a fixed 78,76,119. Back 51,51,63 plus 12,10,16 gives motion
            ' 63,61,79.
            Case LCase("NeroVesion")
                XIBackColor = New Pen(Color.FromArgb(51, 51, 63)) : XIHeadFontColor = New Pen(Color.FromArgb(140, 199, 242))
                XIRowFontColor = New Pen(Color.FromArgb(140, 199, 242)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(78, 76, 119))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
            ' Back 62,63,87 gives highlight 80,85,115 and motion 70,71,102.
            Case LCase("TeleBlue")
                XIBackColor = New Pen(Color.FromArgb(62, 63, 87)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 18, XIBackColor.Color.G + 22, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 65,65,80 gives highlight 93,87,102 and motion 80,75,90.
            Case LCase("CertifyColor")
                XIBackColor = New Pen(Color.FromArgb(65, 65, 80)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 22, XIBackColor.Color.B + 22))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 72,85,128 gives highlight 94,107,158 and motion 82,95,140.
            Case LCase("SeaWorld")
                XIBackColor = New Pen(Color.FromArgb(72, 85, 128)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 22, XIBackColor.Color.G + 22, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 45,48,71 gives highlight 75,88,116 and motion 55,63,87.
            Case LCase("SeaBlue")
                XIBackColor = New Pen(Color.FromArgb(45, 48, 71)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 40, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 15, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
            ' Back 60,60,75 gives highlight 90,95,125 and motion 70,70,93.
            Case LCase("SeaNight")
                XIBackColor = New Pen(Color.FromArgb(60, 60, 75)) : XIHeadFontColor = New Pen(Color.FromArgb(221, 225, 244))
                XIRowFontColor = New Pen(Color.FromArgb(221, 225, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 35, XIBackColor.Color.B + 50))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 18))
                Me.XI_ThemesName = XIThemesCase
            ' Back 113,114,129 gives highlight 135,146,159 and motion 123,124,141.
            Case LCase("TeckWorld")
                XIBackColor = New Pen(Color.FromArgb(113, 114, 129)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 22, XIBackColor.Color.G + 32, XIBackColor.Color.B + 30))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 65,59,90 gives highlight 90,84,117 and motion 80,69,100.
            Case LCase("CoolDynamic")
                XIBackColor = New Pen(Color.FromArgb(65, 59, 90)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 25, XIBackColor.Color.G + 25, XIBackColor.Color.B + 27))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 80,98,90 gives highlight 107,134,118 and motion 90,112,103.
            Case LCase("DeepForest")
                XIBackColor = New Pen(Color.FromArgb(80, 98, 90)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 27, XIBackColor.Color.G + 36, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 14, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 122,122,152 gives highlight 154,154,184 and motion 134,134,164.
            Case LCase("ViraBlue")
                XIBackColor = New Pen(Color.FromArgb(122, 122, 152)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 32, XIBackColor.Color.G + 32, XIBackColor.Color.B + 32))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 122,152,122 gives highlight 148,178,148 and motion 134,164,134.
            Case LCase("ViraGreen")
                XIBackColor = New Pen(Color.FromArgb(122, 152, 122)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 26, XIBackColor.Color.G + 26, XIBackColor.Color.B + 26))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 144,88,63 gives highlight 170,114,89 and motion 152,96,71.
            Case LCase("ViraBrown")
                XIBackColor = New Pen(Color.FromArgb(144, 88, 63)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 26, XIBackColor.Color.G + 26, XIBackColor.Color.B + 26))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' The Classy themes add 29 for the highlight and 13 for the motion color. Back
            ' 53,52,73 gives 82,81,102 and 66,65,86.
            Case LCase("ClassyBlue")
                XIBackColor = New Pen(Color.FromArgb(53, 52, 73)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 29, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 13, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 52,63,53 gives highlight 81,92,82 and motion 65,76,66.
            Case LCase("ClassyGreen")
                XIBackColor = New Pen(Color.FromArgb(52, 63, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 29, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 13, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 63,52,53 gives highlight 92,81,82 and motion 76,65,66.
            Case LCase("ClassyRed")
                XIBackColor = New Pen(Color.FromArgb(63, 52, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 29, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 13, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 52,53,53 gives highlight 81,82,82 and motion 65,66,66.
            Case LCase("ClassyBlack")
                XIBackColor = New Pen(Color.FromArgb(52, 53, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 29, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 13, XIBackColor.Color.G + 13, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 52,53,83 gives highlight 72,73,111 and motion 62,63,95.
            Case LCase("RemedyBlue")
                XIBackColor = New Pen(Color.FromArgb(52, 53, 83)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 20, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 52,73,53 gives highlight 72,101,73 and motion 62,85,63.
            Case LCase("RemedyGreen")
                XIBackColor = New Pen(Color.FromArgb(52, 73, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 28, XIBackColor.Color.B + 20))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 83,53,53 gives highlight 111,73,73 and motion 95,63,63.
            Case LCase("RemedyRed")
                XIBackColor = New Pen(Color.FromArgb(83, 53, 53)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 20, XIBackColor.Color.B + 20))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 73,73,73 gives highlight 101,93,93 and motion 85,83,83.
            Case LCase("RemedyGray")
                XIBackColor = New Pen(Color.FromArgb(73, 73, 73)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 20, XIBackColor.Color.B + 20))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,50,56 gives highlight 78,74,85 and motion 60,62,71.
            Case LCase("RemedyBlack")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 56)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 24, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 12, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 50,89,123 gives highlight 85,124,168 and motion 60,99,133.
            Case LCase("ClineBlue")
                XIBackColor = New Pen(Color.FromArgb(50, 89, 123)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 45))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 87,117,99 gives highlight 122,162,134 and motion 97,127,109.
            Case LCase("ClineGreen")
                XIBackColor = New Pen(Color.FromArgb(87, 117, 99)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 45, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 120,79,89 gives highlight 165,114,124 and motion 130,89,99.
            Case LCase("ClineRed")
                XIBackColor = New Pen(Color.FromArgb(120, 79, 89)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 45, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 102,103,107 gives highlight 137,148,142 and motion 112,113,117.
            Case LCase("ClineGray")
                XIBackColor = New Pen(Color.FromArgb(102, 103, 107)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 45, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 102,102,113 gives highlight 137,134,148 and motion 117,115,128.
            Case LCase("OceanaBlue")
                XIBackColor = New Pen(Color.FromArgb(102, 102, 113)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 13, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 102,113,103 gives highlight 137,145,138 and motion 117,128,116.
            Case LCase("OceanaGreen")
                XIBackColor = New Pen(Color.FromArgb(102, 113, 103)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 13))
                Me.XI_ThemesName = XIThemesCase
            ' Back 113,102,103 gives highlight 148,134,138 and motion 128,115,118.
            Case LCase("OceanaRed")
                XIBackColor = New Pen(Color.FromArgb(113, 102, 103)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 13, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' The Steel themes share header 235,235,244 and row 235,235,235, with offsets 35,32,35
            ' and 8. Back 87,95,115 gives highlight 122,127,150 and motion 95,103,123.
            Case LCase("SteelBlue")
                XIBackColor = New Pen(Color.FromArgb(87, 95, 115)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 87,115,95 gives highlight 122,147,130 and motion 95,123,103.
            Case LCase("SteelGreen")
                XIBackColor = New Pen(Color.FromArgb(87, 115, 95)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 115,87,95 gives highlight 150,119,130 and motion 123,95,103.
            Case LCase("SteelPurple")
                XIBackColor = New Pen(Color.FromArgb(115, 87, 95)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 105,105,109 gives highlight 140,137,144 and motion 113,113,117.
            Case LCase("SteelGray")
                XIBackColor = New Pen(Color.FromArgb(105, 105, 109)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 62,62,68 gives highlight 97,94,103 and motion 70,70,76.
            Case LCase("SteelBlack")
                XIBackColor = New Pen(Color.FromArgb(62, 62, 68)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 235)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 72,68,87 gives highlight 107,103,122 and motion 90,76,102.
            Case LCase("TranceState")
                XIBackColor = New Pen(Color.FromArgb(72, 68, 87)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 18, XIBackColor.Color.G + 8, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 61,52,77 gives highlight 96,87,112 and motion 79,60,92.
            Case LCase("TrancePsych")
                XIBackColor = New Pen(Color.FromArgb(61, 52, 77)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 18, XIBackColor.Color.G + 8, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 65,62,77 gives highlight 100,97,112 and motion 73,80,87.
            Case LCase("TranceStress")
                XIBackColor = New Pen(Color.FromArgb(65, 62, 77)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 18, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 55,60,70 gives highlight 90,95,105 and motion 70,75,82.
            Case LCase("TranceEnergy")
                XIBackColor = New Pen(Color.FromArgb(55, 60, 70)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 85,67,87 gives highlight 120,102,122 and motion 100,82,99.
            Case LCase("TranceDream")
                XIBackColor = New Pen(Color.FromArgb(85, 67, 87)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 15, XIBackColor.Color.G + 15, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 78,61,115 gives highlight 113,96,150 and motion 86,69,123.
            Case LCase("WaltBlue")
                XIBackColor = New Pen(Color.FromArgb(78, 61, 115)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 78,105,61 gives highlight 113,140,96 and motion 86,113,69.
            Case LCase("WaltGreen")
                XIBackColor = New Pen(Color.FromArgb(78, 105, 61)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 105,61,78 gives highlight 140,96,113 and motion 113,69,86.
            Case LCase("WaltRed")
                XIBackColor = New Pen(Color.FromArgb(105, 61, 78)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
                Me.XI_ThemesName = XIThemesCase
            ' Back 85,88,129 gives highlight 119,124,167 and motion 97,100,149.
            Case LCase("TenaBlue")
                XIBackColor = New Pen(Color.FromArgb(85, 88, 129)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 34, XIBackColor.Color.G + 36, XIBackColor.Color.B + 38))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 20))
                Me.XI_ThemesName = XIThemesCase
            ' Back 105,90,139 gives highlight 140,125,174 and motion 117,102,159.
            Case LCase("TenaPurple")
                XIBackColor = New Pen(Color.FromArgb(105, 90, 139)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 20))
                Me.XI_ThemesName = XIThemesCase
            ' Back 109,100,139 gives highlight 144,135,174 and motion 125,116,164.
            Case LCase("TenaTime")
                XIBackColor = New Pen(Color.FromArgb(109, 100, 139)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 16, XIBackColor.Color.G + 16, XIBackColor.Color.B + 25))
                Me.XI_ThemesName = XIThemesCase
            ' Back 120,90,109 gives highlight 155,125,144 and motion 137,102,119.
            Case LCase("TenaLady")
                XIBackColor = New Pen(Color.FromArgb(120, 90, 109)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 17, XIBackColor.Color.G + 12, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 97,92,119 gives highlight 132,127,154 and motion 108,102,144.
            Case LCase("TenaCabana")
                XIBackColor = New Pen(Color.FromArgb(97, 92, 119)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 11, XIBackColor.Color.G + 10, XIBackColor.Color.B + 25))
                Me.XI_ThemesName = XIThemesCase
            ' Back 72,72,92 gives highlight 106,108,130 and motion 79,82,109.
            Case LCase("TenaNight")
                XIBackColor = New Pen(Color.FromArgb(72, 72, 92)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 34, XIBackColor.Color.G + 36, XIBackColor.Color.B + 38))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 7, XIBackColor.Color.G + 10, XIBackColor.Color.B + 17))
                Me.XI_ThemesName = XIThemesCase
            ' Back 116,112,142 gives highlight 150,144,177 and motion 128,122,156.
            Case LCase("AreaBlue")
                XIBackColor = New Pen(Color.FromArgb(116, 112, 142)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 34, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 14))
                Me.XI_ThemesName = XIThemesCase
            ' Back 106,122,102 gives highlight 140,154,134 and motion 118,136,112.
            Case LCase("AreaGreen")
                XIBackColor = New Pen(Color.FromArgb(106, 122, 102)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 34, XIBackColor.Color.G + 32, XIBackColor.Color.B + 32))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 14, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 118,108,122 gives highlight 156,140,157 and motion 130,118,132.
            Case LCase("AreaPurple")
                XIBackColor = New Pen(Color.FromArgb(118, 108, 122)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 38, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 124,105,92 gives highlight 164,140,126 and motion 136,115,102.
            Case LCase("AreaBrown")
                XIBackColor = New Pen(Color.FromArgb(124, 105, 92)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 40, XIBackColor.Color.G + 35, XIBackColor.Color.B + 34))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 108,108,112 gives highlight 136,150,140 and motion 120,118,122.
            Case LCase("AreaGray")
                XIBackColor = New Pen(Color.FromArgb(108, 108, 112)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 28, XIBackColor.Color.G + 42, XIBackColor.Color.B + 28))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 88,88,98 gives highlight 123,123,136 and motion 100,98,108.
            Case LCase("AreaDark")
                XIBackColor = New Pen(Color.FromArgb(88, 88, 98)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 35, XIBackColor.Color.G + 35, XIBackColor.Color.B + 38))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 78,72,129 gives highlight 122,100,168 and motion 88,82,144.
            Case LCase("TownBlue")
                XIBackColor = New Pen(Color.FromArgb(78, 72, 129)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 44, XIBackColor.Color.G + 28, XIBackColor.Color.B + 39))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 15))
                Me.XI_ThemesName = XIThemesCase
            ' Back 100,75,118 gives highlight 138,103,153 and motion 119,85,128.
            Case LCase("TownPurple")
                XIBackColor = New Pen(Color.FromArgb(100, 75, 118)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 38, XIBackColor.Color.G + 28, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 19, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 75,75,99 gives highlight 105,117,125 and motion 87,85,119.
            Case LCase("TownDark")
                XIBackColor = New Pen(Color.FromArgb(75, 75, 99)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 42, XIBackColor.Color.B + 26))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 20))
                Me.XI_ThemesName = XIThemesCase
            ' Back 120,78,98 gives highlight 149,108,136 and motion 132,90,110.
            Case LCase("TownCape")
                XIBackColor = New Pen(Color.FromArgb(120, 78, 98)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 29, XIBackColor.Color.G + 30, XIBackColor.Color.B + 38))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 12, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            ' Back 68,58,112 gives highlight 88,93,141 and motion 78,78,124.
            Case LCase("TownYermo")
                XIBackColor = New Pen(Color.FromArgb(68, 58, 112)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 20, XIBackColor.Color.G + 35, XIBackColor.Color.B + 29))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 20, XIBackColor.Color.B + 12))
                Me.XI_ThemesName = XIThemesCase
            Case LCase("TownClub")
                XIBackColor = New Pen(Color.FromArgb(99, 87, 107)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                ' The highlight here is a fixed 119,117,147 and is not derived from the back
                ' color.
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(119, 117, 147))
                ' Back 99,87,107 plus 10 gives a motion color of 109,97,117.
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Like TownClub, the highlight is fixed, here 132,137,178. The motion color is
            ' 112,117,138.
            Case LCase("TownTrimp")
                XIBackColor = New Pen(Color.FromArgb(102, 107, 128)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(132, 137, 178))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
            ' Back 68,65,105 gives highlight 110,97,140 and motion 86,83,135.
            Case LCase("TownDepth")
                XIBackColor = New Pen(Color.FromArgb(68, 65, 105)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(231, 230, 244)) : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 42, XIBackColor.Color.G + 32, XIBackColor.Color.B + 35))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 18, XIBackColor.Color.G + 18, XIBackColor.Color.B + 30))
                Me.XI_ThemesName = XIThemesCase
            ' Bralerio themes also set three fixed crash colors and raise both world flags. Their
            ' back color only feeds the motion color: 72,52,79 plus 12,10,16 gives 84,62,95. The
            ' back color itself is replaced with 46,46,66 after this Select.
            Case LCase("BralerioWorld")
                XIBackColor = New Pen(Color.FromArgb(72, 52, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(90, 115, 100))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                ' These crash colors survive only because XI_ThemeWorld is True. Otherwise they
                ' are recomputed from the back color below.
                XI_Color_A_Crash = New Pen(Color.FromArgb(117, 97, 84))
                XI_Color_B_Crash = New Pen(Color.FromArgb(84, 64, 91))
                XI_Color_C_Crash = New Pen(Color.FromArgb(67, 67, 105))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 77,77,85 plus 12,10,16 gives a motion color of 89,87,101. Only the motion color
            ' shows this back, because the shared 46,46,66 replaces it later.
            Case LCase("BralerioBono")
                XIBackColor = New Pen(Color.FromArgb(77, 77, 85)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(90, 115, 100))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(117, 107, 84))
                XI_Color_B_Crash = New Pen(Color.FromArgb(84, 84, 91))
                XI_Color_C_Crash = New Pen(Color.FromArgb(67, 67, 115))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 82,72,86 gives a motion color of 94,82,102.
            Case LCase("BralerioFancy")
                XIBackColor = New Pen(Color.FromArgb(82, 72, 86)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(90, 115, 100))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(127, 107, 94))
                XI_Color_B_Crash = New Pen(Color.FromArgb(94, 84, 98))
                XI_Color_C_Crash = New Pen(Color.FromArgb(77, 67, 115))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 85,85,93 gives a motion color of 97,95,109.
            Case LCase("BralerioState")
                XIBackColor = New Pen(Color.FromArgb(85, 85, 93)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(100, 125, 110))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(107, 87, 124))
                XI_Color_B_Crash = New Pen(Color.FromArgb(104, 114, 98))
                XI_Color_C_Crash = New Pen(Color.FromArgb(97, 97, 105))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' From here the Bralerio motion offset is 10 on every channel: back 94,74,94 gives
            ' 104,84,104.
            Case LCase("BralerioPuls")
                XIBackColor = New Pen(Color.FromArgb(94, 74, 94)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 150, 130))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(86, 96, 106))
                XI_Color_B_Crash = New Pen(Color.FromArgb(106, 116, 126))
                XI_Color_C_Crash = New Pen(Color.FromArgb(116, 96, 116))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 66,86,96 gives a motion color of 76,96,106.
            Case LCase("BralerioDream")
                XIBackColor = New Pen(Color.FromArgb(66, 86, 96)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(146, 120, 130))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(76, 96, 106))
                XI_Color_B_Crash = New Pen(Color.FromArgb(86, 116, 126))
                XI_Color_C_Crash = New Pen(Color.FromArgb(96, 96, 116))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 73,83,99 gives a motion color of 83,93,109.
            Case LCase("BralerioCrew")
                XIBackColor = New Pen(Color.FromArgb(73, 83, 99)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 138, 174))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(112, 129, 118))
                XI_Color_B_Crash = New Pen(Color.FromArgb(92, 112, 128))
                XI_Color_C_Crash = New Pen(Color.FromArgb(116, 118, 134))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 92,80,101 gives a motion color of 102,90,111.
            Case LCase("BralerioDisco")
                XIBackColor = New Pen(Color.FromArgb(92, 80, 101)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 154))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(86, 86, 116))
                XI_Color_B_Crash = New Pen(Color.FromArgb(116, 106, 126))
                XI_Color_C_Crash = New Pen(Color.FromArgb(96, 96, 116))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 74,74,98 gives a motion color of 84,84,108.
            Case LCase("BralerioOcean")
                XIBackColor = New Pen(Color.FromArgb(74, 74, 98)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(110, 118, 174))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(86, 86, 139))
                XI_Color_B_Crash = New Pen(Color.FromArgb(76, 76, 126))
                XI_Color_C_Crash = New Pen(Color.FromArgb(96, 80, 130))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' The only Bralerio theme with a derived highlight. Back 56,90,86 gives highlight
            ' 86,125,136 and motion 66,100,104.
            Case LCase("BralerioCore")
                XIBackColor = New Pen(Color.FromArgb(56, 90, 86)) : XIHeadFontColor = New Pen(Color.FromArgb(221, 225, 244))
                XIRowFontColor = New Pen(Color.FromArgb(221, 225, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(XIBackColor.Color.R + 30, XIBackColor.Color.G + 35, XIBackColor.Color.B + 50))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 18))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(116, 106, 100))
                XI_Color_B_Crash = New Pen(Color.FromArgb(76, 110, 106))
                XI_Color_C_Crash = New Pen(Color.FromArgb(96, 96, 110))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 94,68,74 gives a motion color of 104,78,84.
            Case LCase("BralerioNoise")
                XIBackColor = New Pen(Color.FromArgb(94, 68, 74)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(76, 86, 126))
                XI_Color_B_Crash = New Pen(Color.FromArgb(126, 100, 106))
                XI_Color_C_Crash = New Pen(Color.FromArgb(106, 126, 106))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 96,60,86 gives a motion color of 106,70,96.
            Case LCase("BralerioUrban")
                XIBackColor = New Pen(Color.FromArgb(96, 60, 86)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(76, 86, 126))
                XI_Color_B_Crash = New Pen(Color.FromArgb(126, 80, 106))
                XI_Color_C_Crash = New Pen(Color.FromArgb(106, 126, 86))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 50,50,75 gives a motion color of 60,60,85.
            Case LCase("BralerioLegend")
                XIBackColor = New Pen(Color.FromArgb(50, 50, 75)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(106, 96, 90))
                XI_Color_B_Crash = New Pen(Color.FromArgb(66, 90, 96))
                XI_Color_C_Crash = New Pen(Color.FromArgb(86, 86, 100))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 81,79,102 gives a motion color of 91,89,112.
            Case LCase("BralerioMagic")
                XIBackColor = New Pen(Color.FromArgb(81, 79, 102)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(126, 128, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(109, 101, 124))
                XI_Color_B_Crash = New Pen(Color.FromArgb(89, 91, 124))
                XI_Color_C_Crash = New Pen(Color.FromArgb(89, 117, 114))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Same back and motion color as BralerioMagic. It differs only in highlight
            ' 136,158,164 and its three crash colors.
            Case LCase("BralerioHouse")
                XIBackColor = New Pen(Color.FromArgb(81, 79, 102)) : XIHeadFontColor = New Pen(Color.FromArgb(235, 235, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(136, 158, 164))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(109, 121, 104))
                XI_Color_B_Crash = New Pen(Color.FromArgb(89, 101, 124))
                XI_Color_C_Crash = New Pen(Color.FromArgb(119, 107, 124))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Same back, and so the same motion color 84,62,95, as BralerioWorld. It differs in
            ' highlight and crash colors.
            Case LCase("BralerioBreak")
                XIBackColor = New Pen(Color.FromArgb(72, 52, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(90, 105, 120))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(107, 87, 94))
                XI_Color_B_Crash = New Pen(Color.FromArgb(94, 84, 101))
                XI_Color_C_Crash = New Pen(Color.FromArgb(97, 67, 95))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Also back 72,52,79 and motion 84,62,95, with highlight 90,115,130.
            Case LCase("BralerioBounce")
                XIBackColor = New Pen(Color.FromArgb(72, 52, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(90, 115, 130))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(87, 87, 94))
                XI_Color_B_Crash = New Pen(Color.FromArgb(94, 84, 81))
                XI_Color_C_Crash = New Pen(Color.FromArgb(67, 67, 95))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Also back 72,52,79 and motion 84,62,95, with highlight 100,105,150.
            Case LCase("BralerioDune")
                XIBackColor = New Pen(Color.FromArgb(72, 52, 79)) : XIHeadFontColor = New Pen(Color.FromArgb(231, 230, 244))
                XIRowFontColor = New Pen(Color.FromArgb(235, 235, 245))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(100, 105, 150))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(86, 98, 107))
                XI_Color_B_Crash = New Pen(Color.FromArgb(86, 88, 107))
                XI_Color_C_Crash = New Pen(Color.FromArgb(107, 86, 98))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Back 71,71,103 plus 12,10,16 gives a motion color of 83,81,119. Penta and Barlow
            ' share it.
            Case LCase("BralerioArco")
                XIBackColor = New Pen(Color.FromArgb(71, 71, 103)) : XIHeadFontColor = New Pen(Color.FromArgb(214, 214, 244))
                XIRowFontColor = New Pen(Color.FromArgb(214, 214, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(108, 106, 129))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(71, 61, 103))
                XI_Color_B_Crash = New Pen(Color.FromArgb(71, 71, 103))
                XI_Color_C_Crash = New Pen(Color.FromArgb(81, 71, 103))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Same back, text and motion color as BralerioArco, with highlight 98,106,139 and its
            ' own crash colors.
            Case LCase("BralerioPenta")
                XIBackColor = New Pen(Color.FromArgb(71, 71, 103)) : XIHeadFontColor = New Pen(Color.FromArgb(214, 214, 244))
                XIRowFontColor = New Pen(Color.FromArgb(214, 214, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(98, 106, 139))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(51, 51, 75))
                XI_Color_B_Crash = New Pen(Color.FromArgb(71, 71, 103))
                XI_Color_C_Crash = New Pen(Color.FromArgb(81, 71, 103))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' Same back, text and motion color as BralerioArco, with highlight 108,96,129.
            Case LCase("BralerioBarlow")
                XIBackColor = New Pen(Color.FromArgb(71, 71, 103)) : XIHeadFontColor = New Pen(Color.FromArgb(214, 214, 244))
                XIRowFontColor = New Pen(Color.FromArgb(214, 214, 244))
                Me.RowsHighlightColor = New Pen(Color.FromArgb(108, 96, 129))
                Me.XI_ColorAthena = New Pen(Color.FromArgb(XIBackColor.Color.R + 12, XIBackColor.Color.G + 10, XIBackColor.Color.B + 16))
                Me.XI_ThemesName = XIThemesCase
                XI_Color_A_Crash = New Pen(Color.FromArgb(51, 51, 75))
                XI_Color_B_Crash = New Pen(Color.FromArgb(61, 61, 85))
                XI_Color_C_Crash = New Pen(Color.FromArgb(71, 71, 95))
                XI_ThemeWorld = True : XI_ThemeWorldHead = True
            ' An empty theme name stops at the first of these cases. No theme colors are assigned,
            ' and the pens keep the values they already had.
            Case LCase("")
            Case LCase("")
            Case LCase("")
            Case LCase("")
            Case LCase("")
            Case LCase("")
        End Select
        ' Non-Bralerio themes derive the crash colors from the back color. 135,137,157 gives
        ' 125,127,147, then 145,147,167, then 135,137,157.
        If XI_ThemeWorld = False Then
            ' At or below a channel of 9 this raises and XI_Color_A_Crash keeps its previous pen.
            ' That older color is then copied into XI_ColorCrazyA.
            XI_Color_A_Crash = New Pen(Color.FromArgb(XIBackColor.Color.R - 10, XIBackColor.Color.G - 10, XIBackColor.Color.B - 10))
            XI_Color_B_Crash = New Pen(Color.FromArgb(XIBackColor.Color.R + 10, XIBackColor.Color.G + 10, XIBackColor.Color.B + 10))
            ' Equals the back color, so C shifts with every theme while A and B stay 10 either
            ' side of it.
            XI_Color_C_Crash = New Pen(Color.FromArgb(XIBackColor.Color.R + 0, XIBackColor.Color.G + 0, XIBackColor.Color.B + 0))
            ' .Color is assigned on the existing Crazy pens, not a new pen. Anything holding those
            ' pen objects sees the change.
            XI_ColorCrazyA.Color = XI_Color_A_Crash.Color : XI_ColorCrazyB.Color = XI_Color_B_Crash.Color : XI_ColorCrazyC.Color = XI_Color_C_Crash.Color
        ElseIf XI_ThemeWorld = True Then
            ' All Bralerio themes share this back color. It is set only after their motion color
            ' was taken from the per-theme back color.
            XIBackColor = New Pen(Color.FromArgb(46, 46, 66))
            ' With the shared back 46,46,66, every Bralerio theme gets header back 41,41,61,
            ' ground 36,36,56, bright 54,54,74, dark 21,21,41, strong 11,11,31 and normal grid
            ' 26,26,46.
            XI_ColorCrazyA.Color = XI_Color_A_Crash.Color : XI_ColorCrazyB.Color = XI_Color_B_Crash.Color : XI_ColorCrazyC.Color = XI_Color_C_Crash.Color
        End If
        ' Takes the back color before the level correction below, so XI_ColorRows can differ from
        ' the corrected row back color.
        XI_ColorRows.Color = XIBackColor.Color
        ' Thresholds handed to CorrectColorLevels. A result of "1" replaces a color with a dark
        ' fallback and "2" with a light one.
        XILight = 246 : XIDark = 39
        ' A separate pen carrying the same color is checked, so the theme pen object itself is not
        ' passed to CorrectColorLevels. The back color has its own fallbacks, 40,40,40 and
        ' 239,239,239, instead of grays at the 39 and 246 thresholds.
        XIBackCorrect = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIBackCorrect.Color = XIBackColor.Color
        ' The result is compared with the strings "1" and "2". Any other result leaves XIBackColor
        ' as it is.
        Select Case CorrectColorLevels(XIBackCorrect, XIDark, XILight)
            ' With this fallback the later shades become ground 30,30,30, header back 35,35,35,
            ' dark 15,15,15, strong 5,5,5 and normal grid 20,20,20.
            Case "1" : XIBackColor = New Pen(Color.FromArgb(40, 40, 40), 1.0)
            ' With this fallback the ground becomes 229,229,229, bright 247,247,247 and the normal
            ' grid 219,219,219.
            Case "2" : XIBackColor = New Pen(Color.FromArgb(239, 239, 239), 1.0)
        End Select
        ' Copies whatever highlight the theme, the Custom step or an earlier call left in
        ' RowsHighlightColor.
        XIHighCorrect = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIHighCorrect.Color = Me.RowsHighlightColor.Color
        ' Only the highlight check passes the extra argument 2.
        Select Case CorrectColorLevels(XIHighCorrect, XIDark, XILight, 2)
            ' The other fallbacks are grays at the thresholds: 39,39,39 when too dark and
            ' 246,246,246 when too light.
            Case "1" : Me.RowsHighlightColor = New Pen(Color.FromArgb(XIDark, XIDark, XIDark), 1.0)
            ' From 246,246,246, XI_ColorIndyHighlight would be 255,255,255 and the bright grid
            ' 237,237,238.
            Case "2" : Me.RowsHighlightColor = New Pen(Color.FromArgb(XILight, XILight, XILight), 1.0)
        End Select
        ' Checked on its own, with no comparison against the back color.
        XIHeadCorrect = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIHeadCorrect.Color = XIHeadFontColor.Color
        Select Case CorrectColorLevels(XIHeadCorrect, XIDark, XILight)
            ' The local is replaced, so XI_ColorHeadText below receives this gray pen.
            Case "1" : XIHeadFontColor = New Pen(Color.FromArgb(XIDark, XIDark, XIDark), 1.0)
            ' Replaces the header text with the light gray 246,246,246.
            Case "2" : XIHeadFontColor = New Pen(Color.FromArgb(XILight, XILight, XILight), 1.0)
        End Select
        ' Row text goes through the same thresholds as the header text.
        XIRowCorrect = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIRowCorrect.Color = XIRowFontColor.Color
        Select Case CorrectColorLevels(XIRowCorrect, XIDark, XILight)
            ' XI_ColorRowText, and XI_ColorTextHighlight when no highlight text pen is given, pick
            ' up this gray.
            Case "1" : XIRowFontColor = New Pen(Color.FromArgb(XIDark, XIDark, XIDark), 1.0)
            ' Replaces the row text with the light gray 246,246,246.
            Case "2" : XIRowFontColor = New Pen(Color.FromArgb(XILight, XILight, XILight), 1.0)
        End Select
        ' The motion color is checked last, after any theme or custom value set it above.
        XIRowAthena = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIRowAthena.Color = XI_ColorAthena.Color
        ' XI_ColorAthena here is the same field as Me.XI_ColorAthena set in the theme cases.
        Select Case CorrectColorLevels(XIRowAthena, XIDark, XILight)
            ' Replaces the motion color with the dark gray 39,39,39.
            Case "1" : XI_ColorAthena = New Pen(Color.FromArgb(XIDark, XIDark, XIDark), 1.0)
            ' Replaces the motion color with the light gray 246,246,246.
            Case "2" : XI_ColorAthena = New Pen(Color.FromArgb(XILight, XILight, XILight), 1.0)
        End Select
        ' These fields refer to the same pen objects as RowsHighlightColor, the header and row
        ' text locals and the back color; they are not copies. Changing one pen's .Color shows
        ' through every reference to it.
        XI_ColorHighlight = Me.RowsHighlightColor : XI_ColorHeadText = XIHeadFontColor
        ' The shades below are offsets from the corrected back color. For 135,137,157 the header
        ' back is 130,132,152 and the ground is 125,127,147. An offset that takes a component
        ' outside 0 to 255 makes that assignment be skipped.
        XI_ColorHeadBack = New Pen(Color.FromArgb(XIBackColor.Color.R - 5, XIBackColor.Color.G - 5, XIBackColor.Color.B - 5))
        ' For a name that matches no case, no correction and no Bralerio switch, XIBackColor is
        ' still the caller's own pen, so XI_ColorRowBack refers to that object.
        XI_ColorRowText = XIRowFontColor : XI_ColorRowBack = XIBackColor
        ' XI_ColorGround is a new pen each call. The object box then shares it, so it is never the
        ' caller's list pen.
        XI_ColorGround = New Pen(Color.FromArgb(XIBackColor.Color.R - 10, XIBackColor.Color.G - 10, XIBackColor.Color.B - 10))
        ' XI_ColorObjectBox and XI_ColorGround are the same pen. Setting its color below therefore
        ' also changes the ground color, and through it the form, parent and control back color
        ' set at the end.
        XI_ColorObjectBox = XI_ColorGround
        ' XIRed, XIGreen and XIBlue are reused for the list back color. With a Nothing
        ' XIListBackColor these reads raise and the values read from XIBackColor at the start
        ' remain. The color read in Case 1 below raises as well, so the object box keeps the
        ' ground color.
        XIRed = XIListBackColor.Color.R
        ' These values go only to XI_CustomColor. The color itself is read again from the pen in
        ' Case 1.
        XIGreen = XIListBackColor.Color.G
        ' With the Nothing default, XI_CustomColor checks the back color's channels read at the
        ' start, or 0,0,0 when those reads also raised.
        XIBlue = XIListBackColor.Color.B
        ' A result of 0 keeps the ground color for the object box; 1 uses the list back color.
        Select Case XI_CustomColor(XIRed, XIGreen, XIBlue)
            ' With a 0 result the object box, and so the ground, stays 10 below the back color.
            Case 0
            ' A list back color of 200,200,210 makes the ground 200,200,210 as well, while bright,
            ' dark and the other shades still come from the back color.
            Case 1 : XI_ColorObjectBox.Color = XIListBackColor.Color
        End Select
        ' For a back color of 135,137,157: bright 143,145,165, dark 110,112,132, strong
        ' 100,102,122, marrow 129,131,151. Soft and matrices are 139,141,161, tone 132,134,154,
        ' trime 133,135,155 and crime 137,139,159.
        XI_ColorBright = New Pen(Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8))
        ' 25 below the back. For BuildColor's 243,242,244 this is 218,217,219.
        XI_ColorDark = New Pen(Color.FromArgb(XIBackColor.Color.R - 25, XIBackColor.Color.G - 25, XIBackColor.Color.B - 25))
        ' 35 below the back. A channel under 35 makes this raise, so XI_ColorStrong keeps the
        ' previous call's pen.
        XI_ColorStrong = New Pen(Color.FromArgb(XIBackColor.Color.R - 35, XIBackColor.Color.G - 35, XIBackColor.Color.B - 35))
        ' 6 below the back. For StudioWhite's 245,245,245 this is 239,239,239.
        XI_ColorMarrow = New Pen(Color.FromArgb(XIBackColor.Color.R - 6, XIBackColor.Color.G - 6, XIBackColor.Color.B - 6))
        ' Soft and matrices get the same offset of 4 but are two separate pen objects.
        XI_ColorSoft = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
        ' 3 below the back. For 243,243,243 this is 240,240,240.
        XI_ColorTone = New Pen(Color.FromArgb(XIBackColor.Color.R - 3, XIBackColor.Color.G - 3, XIBackColor.Color.B - 3))
        ' 2 below the back, sitting between tone and the back itself.
        XI_ColorTrime = New Pen(Color.FromArgb(XIBackColor.Color.R - 2, XIBackColor.Color.G - 2, XIBackColor.Color.B - 2))
        ' 2 above the back. A channel of 254 or 255 would make this raise.
        XI_ColorCrime = New Pen(Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2))
        ' Same color as XI_ColorSoft. Changing one pen's color does not change the other.
        XI_ColorMatrices = New Pen(Color.FromArgb(XIBackColor.Color.R + 4, XIBackColor.Color.G + 4, XIBackColor.Color.B + 4))
        ' Widths 1 to 5 are kept. Any other value, including 0 and negatives, becomes 1.
        Select Case XI_GridWidth
            ' Widths 1 to 5 fall into these empty cases and are kept.
            Case Is = 1
            Case Is = 2
            Case Is = 3
            Case Is = 4
            Case Is = 5
            ' For example, 7 or -2 becomes 1 before the grid pen is built.
            Case Else : XI_GridWidth = 1
        End Select
        ' The normal grid sits 20 below the back color, so 135,137,157 gives 115,117,137. The
        ' bright grid follows the highlight instead, 9,9,8 below it, so 149,149,179 gives
        ' 140,140,171. Both take XI_GridWidth as the pen width.
        If GridBright = False Then
            ' A back channel below 20 makes this raise. XIGridNormal then stays Nothing,
            ' XI_ColorGrid becomes Nothing, and the dash settings below raise and are skipped.
            XIGridNormal = New Pen(Color.FromArgb(XIBackColor.Color.R - 20, XIBackColor.Color.G - 20, XIBackColor.Color.B - 20), XI_GridWidth)
            ' The field refers to this new pen, so the dash settings below change the grid pen
            ' itself.
            XI_ColorGrid = XIGridNormal
        ElseIf GridBright = True Then
            ' Uses the highlight after the level check, so a highlight replaced with 39,39,39
            ' gives 30,30,31.
            XIGridBright = New Pen(Color.FromArgb(RowsHighlightColor.Color.R - 9, RowsHighlightColor.Color.G - 9, RowsHighlightColor.Color.B - 8), XI_GridWidth)
            ' As in the normal branch, the field takes this pen object and the dash settings apply
            ' to it.
            XI_ColorGrid = XIGridBright
        End If
        ' XI_DashGrid records the same choice as the dash style on the grid pen.
        If GridSpread = False Then
            ' The flag records a solid grid.
            XI_DashGrid = False
            ' The cap is reset to Flat, so an earlier dashed call leaves no Triangle cap behind.
            XI_ColorGrid.DashCap = Drawing2D.DashCap.Flat
            ' Solid lines make the dash cap have no visible effect.
            XI_ColorGrid.DashStyle = Drawing2D.DashStyle.Solid
        ElseIf GridSpread = True Then
            ' The flag records a dashed grid.
            XI_DashGrid = True
            ' Triangle caps shape the ends of each dash.
            XI_ColorGrid.DashCap = Drawing2D.DashCap.Triangle
            ' With XI_GridWidth 3 the dashes are drawn with a 3 pixel pen.
            XI_ColorGrid.DashStyle = Drawing2D.DashStyle.Dash
        End If
        ' With the Nothing default this concatenation raises and is skipped, leaving XIHighlight
        ' as Nothing. VB string comparison treats Nothing as equal to "", so highlighted text then
        ' uses the row text color.
        XIHighlight = XIHighFontColor.Color.R & ", " & XIHighFontColor.Color.G & ", " & XIHighFontColor.Color.B
        ' Any supplied pen gives non-empty text, for example "0, 0, 0" for black, so even a black
        ' highlight pen is used.
        Select Case XIHighlight
            Case Is = ""
                ' Refers to the same pen as XI_ColorRowText, including any gray level replacement.
                XI_ColorTextHighlight = XIRowFontColor
            Case Else
                ' The caller's pen object is kept as given. It gets no level check and no alpha
                ' rebuild.
                XI_ColorTextHighlight = XIHighFontColor
        End Select
        ' The highlight plus 9 on each channel: 149,149,179 gives 158,158,188. Only a too-light
        ' result is replaced, with 245,245,245; a too-dark result is kept.
        XI_ColorIndyHighlight = New Pen(Color.FromArgb(RowsHighlightColor.Color.R + 9, RowsHighlightColor.Color.G + 9, RowsHighlightColor.Color.B + 9))
        ' The XIHighCorrect variable is pointed at a new scratch pen. If the +9 pen above raised
        ' for a highlight channel over 246, this copies the previous call's XI_ColorIndyHighlight.
        XIHighCorrect = New Pen(Color.FromArgb(0, 0, 0), 1.0) : XIHighCorrect.Color = XI_ColorIndyHighlight.Color
        ' Only too light results are acted on. A result of "1" leaves the value unchanged.
        Select Case CorrectColorLevels(XIHighCorrect, XIDark, XILight)
            ' Note 245 here, one below the XILight threshold used elsewhere.
            Case "2" : XI_ColorIndyHighlight = New Pen(Color.FromArgb(245, 245, 245), 1.0)
        End Select
        ' The options are stored after the colors and take no part in the color derivation above.
        ' GridBright is read there directly from the parameter.
        XI_ColorMainSource = ColorMainSource : XI_ColorParentSource = ColorParentSource
        ' These flags are stored as given, with no checks.
        XI_ColorSpreading = ColorSpread : XI_ColorEffect = ColorMotion
        ' Stored straight from the three Boolean parameters.
        XI_HeadsFade = BubbleHeads : XI_ControlFade = BubbleControls : XI_CheckBoxEffect = RoundCheckBox
        ' XI_BrightGrid only records the choice. The grid color was already picked above from the
        ' GridBright parameter itself.
        XI_BoundSelected = BubbleSelected : XI_BrightGrid = GridBright : XI_ArenaBlockView = ArenaBlokView
        ' Stored unchecked. Calibration is the only numeric option that is clamped.
        XI_ArenaBlockIndex = ArenaBlokIndex : XI_ColorBurst = ColorBurst
        ' Calibration is clamped to the range -40 to 40: 55 becomes 40 and -60 becomes -40.
        Select Case Calibration
            ' For example, 55 becomes 40.
            Case Is > 40 : XI_ThemesAdjust = 40
            ' For example, -60 becomes -40.
            Case Is < -40 : XI_ThemesAdjust = -40
            ' Values from -40 to 40 pass through unchanged.
            Case Else : XI_ThemesAdjust = Calibration
        End Select
        ' Runs only after every color, grid and option field above has been set.
        XI_VariousGraphics()
        ' The ground color is rebuilt with alpha 255. It may already hold the list back color
        ' through the shared object box pen.
        DrareLor = New Pen(Color.FromArgb(XI_ColorGround.Color.R, XI_ColorGround.Color.G, XI_ColorGround.Color.B))
        ' When the control is not on a form, ParentForm is Nothing, so this assignment raises and
        ' is skipped.
        Select Case ColorMainSource
            ' With ColorMainSource False the form keeps its current back color. The control's own
            ' color is still set below.
            Case True : Me.ParentForm.BackColor = DrareLor.Color
        End Select
        ' A Nothing Parent is skipped the same way.
        Select Case ColorParentSource
            ' With ColorParentSource False the parent keeps its color. When the parent is the
            ' form, both flags write the same color.
            Case True : Me.Parent.BackColor = DrareLor.Color
        End Select
        ' Set on every call regardless of the two flags, always to the ground color with full
        ' alpha.
        Me.BackColor = DrareLor.Color
        ' Last step, after the control's own back color has been set.
        XI_UpdateBoardColor()
        ' Shown again only if it was visible when the call began. A control that was hidden stays
        ' hidden.
        If XIChooseStart = True Then BralerioTeck.Visible = True
    End Sub


End Class
