Imports BrateNor.Scripter
Imports BrateNor.modMain


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Command from XIListControl click...
    Public Sub XIListViewCommand(ByVal XIListView As Object, ByVal e As PreviewKeyDownEventArgs, ByVal XIPrimaryCode As String, ByVal XIPrimaryText As String, ByVal XIPrimaryIndex As Integer, ByVal XISecondaryText As String)
        'XML Commands From ListView Click...
        On Error Resume Next
        ' Routes one command or key press from a list view named in XIListView. The whole body
        ' runs under On Error Resume Next: a statement that throws is skipped, the next one still
        ' runs, and nothing is reported to the caller. Nothing happens at all unless
        ' XI_ReleaseBuild is True.
        Select Case XI_ReleaseBuild
            ' The release flag gates the whole method. Every view, command and key below sits
            ' inside this branch, so with the flag False no list responds at all, not even to
            ' paging or scrolling.
            Case True
                ' XIPrimaryText is the chosen row, and each view reads its tab-separated fields by
                ' fixed position. Skins read 0, Something 1, 3 and 4, style 1 and 4, font 2, text
                ' 3, recent 4, and templates 4 and 5. A row with fewer fields than a view reads
                ' makes that read throw, and the error is passed over.
                Dim XIPrimaryArray() As String = Split(XIPrimaryText, vbTab)
                ' XIListView arrives as Object and is matched against the view names as text. The
                ' caller must pass a value equal to one of these names; a value that matches none
                ' of them is ignored.
                Select Case XIListView
                    ' Each view branch has the same three parts: a switch on XIPrimaryCode, then a
                    ' switch on e.Control, then a switch on e.KeyCode. Unless an Exit Sub is
                    ' taken, all three run in turn on one call, so a single call can act both as a
                    ' mouse command and as a key press.
                    Case "XIListViewSkins"
                        ' Skins, Something, style, font, text and the build list act only while
                        ' plBuild is visible; otherwise the call does nothing.
                        Select Case plBuild.Visible
                            ' Only the True branch acts. With plBuild hidden, the skins command
                            ' and key are dropped, and the only thing that has run is the Split
                            ' above, whose result nothing reads.
                            Case True
                                ' In the skins view, the double click applies the theme, and
                                ' XIGetText and the page commands refresh page info. The other
                                ' named codes have no statements, and a code that matches none of
                                ' them is passed over.
                                Select Case XIPrimaryCode
                                    Case "XIRightClick"
                                        'UserControl Code Here...
                                    Case "XILeftClick"
                                        'UserControl Code Here...
                                    Case "XIDoubleClick"
                                        ' The double click and the Enter key below run the same
                                        ' steps, so a change to one must be copied to the other.
                                        ' DoEvents lets pending window messages, repaints
                                        ' included, run here. While it runs, other events can also
                                        ' enter this handler again.
                                        Application.DoEvents()
                                        Application.DoEvents()
                                        ' The six panels stay hidden from here until
                                        ' SetColorDialog has run, so they reappear only once the
                                        ' new colours are in place.
                                        LFP.Visible = False
                                        ' The six panels are hidden one by one with no other step
                                        ' between them. Any new panel that should also stay hidden
                                        ' while the colours are rebuilt belongs in this group and
                                        ' in the matching group that shows them again.
                                        LAP.Visible = False
                                        LBP.Visible = False
                                        LCP.Visible = False
                                        LDP.Visible = False
                                        LEP.Visible = False
                                        ' The stream style is reset before the theme value
                                        ' changes. XI_COLINDEX is set back to 1 before the preview
                                        ' and colours are rebuilt.
                                        ResetStreamStyle(1)
                                        ' Column 0 of the row is the theme value. It is kept both
                                        ' in XI_56AS8 and in BeldaNixColorTheme.
                                        XI_56AS8 = XIPrimaryArray(0)
                                        BeldaNixColorTheme = XI_56AS8
                                        ' Val reads the leading number of the text. "150" gives
                                        ' 150 and "145.5" gives 145.5, both inside the inclusive
                                        ' range 140 to 160, which turns on XI_33AD5 and the menu
                                        ' check. Text that does not start with a number gives 0. A
                                        ' theme outside the range leaves the flag and the check as
                                        ' they were, since this handler only ever sets them and
                                        ' never clears them.
                                        Select Case Val(XI_56AS8)
                                            ' A worked case: a theme column of "140abc" gives Val
                                            ' 140, which is inside the range and sets the flag.
                                            ' "139" gives 139 and "abc" gives 0, both below the
                                            ' range, so neither changes the flag or the check.
                                            Case 140 To 160
                                                XI_33AD5 = True
                                                ThemeCrazyToolStripMenuItem.Checked = True
                                            Case Else
                                                'Do Nothing...
                                        End Select
                                        ' The three rebuild calls run in a fixed order on every
                                        ' pick: preview, then build colours, then the colour
                                        ' dialog. Because errors are passed over, a throw in one
                                        ' still lets the next one run.
                                        XI_COLINDEX = 1
                                        XIPreviewBuildUpdate()
                                        SetBuildColors()
                                        SetColorDialog()
                                        ' The panels are shown again even when a rebuild call
                                        ' above has thrown, so a failed rebuild cannot leave them
                                        ' hidden.
                                        LFP.Visible = True
                                        LAP.Visible = True
                                        LBP.Visible = True
                                        LCP.Visible = True
                                        LDP.Visible = True
                                        LEP.Visible = True
                                        ' A second pair of DoEvents lets the panels repaint after
                                        ' they are shown again.
                                        Application.DoEvents()
                                        Application.DoEvents()
                                    ' The codes from here down to XICheckBox match a case and run
                                    ' nothing. They end the command switch without effect, and the
                                    ' key switches below still run for the same call.
                                    Case "XIHeadsClick"
                                        'UserControl Code Here...
                                    Case "XIMenuClick"
                                        'UserControl Code Here...
                                    Case "XIPageSearch"
                                        'UserControl Code Here...
                                    Case "XIRowUndo"
                                        'UserControl Code Here...
                                    Case "XIRowEdit"
                                        'UserControl Code Here...
                                    Case "XIRowsDrop"
                                        'UserControl Code Here...
                                    Case "XIFilesDrop"
                                        'UserControl Code Here...
                                    Case "XICheckBox"
                                        'CheckBox XISkins Here...
                                    Case "XIGetText"
                                        ' Records which view is current, 1 here, before
                                        ' XIGetPageInfo runs. The numbers are 1 skins, 2
                                        ' Something, 3 style, 4 recent, 5 templates, 6 font and 7
                                        ' text; the build list sets none. The page commands below
                                        ' call XIGetPageInfo without setting it, so they rely on
                                        ' the number left by the last XIGetText.
                                        CurrentListView = 1
                                        ' XIGetPageInfo is called with no argument, so
                                        ' CurrentListView is the only value telling it which list
                                        ' to report on.
                                        XIGetPageInfo()
                                    Case "XIDownArrow"
                                        'UserControl Code Here...
                                    Case "XIUpArrow"
                                        'UserControl Code Here...
                                    Case "XIPageGoTo"
                                        ' Go-to, back, first, next and last each make the same
                                        ' single call. This handler does no paging of its own for
                                        ' these codes; it only refreshes the page info.
                                        XIGetPageInfo()
                                    Case "XIPageGoBack"
                                        XIGetPageInfo()
                                    Case "XIPageGoFirst"
                                        XIGetPageInfo()
                                    Case "XIPageGoNext"
                                        XIGetPageInfo()
                                    Case "XIPageGoLast"
                                        XIGetPageInfo()
                                End Select
                                ' In both branches the letters A to G match cases with no
                                ' statements under them, so this switch changes nothing for those
                                ' keys. What a key does in this view is decided by the key switch
                                ' that follows.
                                Select Case True
                                    Case e.Control = False
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                            Case Windows.Forms.Keys.G
                                        End Select
                                    ' With Ctrl held, A to G again match and run nothing, and any
                                    ' other Ctrl key matches no case. Either way the call goes on
                                    ' to the key switch with the same KeyCode.
                                    Case e.Control = True
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                                'Do Nothing Here...
                                            Case Windows.Forms.Keys.G
                                        End Select
                                End Select
                                ' This key switch runs after the command switch on every call,
                                ' whatever XIPrimaryCode holds, so a mouse command that arrives
                                ' with e.KeyCode set to Enter would apply the skin twice. In
                                ' Visual Basic a Case with no statements under it matches its key
                                ' and ends the Select; it does not fall through. So NumPad0 to
                                ' Decimal never run the Enter steps, and every listed key is kept
                                ' away from the Case Else letter search. e.KeyCode carries no
                                ' modifier, so Ctrl combinations land here with their plain
                                ' letter.
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.D0
                                    Case Windows.Forms.Keys.D1
                                    Case Windows.Forms.Keys.D2
                                    Case Windows.Forms.Keys.D3
                                    Case Windows.Forms.Keys.D4
                                    Case Windows.Forms.Keys.D5
                                    Case Windows.Forms.Keys.D6
                                    Case Windows.Forms.Keys.D7
                                    Case Windows.Forms.Keys.D8
                                    Case Windows.Forms.Keys.D9
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.NumPad0
                                    Case Windows.Forms.Keys.NumPad1
                                    Case Windows.Forms.Keys.NumPad2
                                    Case Windows.Forms.Keys.NumPad3
                                    Case Windows.Forms.Keys.NumPad4
                                    Case Windows.Forms.Keys.NumPad5
                                    Case Windows.Forms.Keys.NumPad6
                                    Case Windows.Forms.Keys.NumPad7
                                    Case Windows.Forms.Keys.NumPad8
                                    Case Windows.Forms.Keys.NumPad9
                                    Case Windows.Forms.Keys.NumLock
                                    Case Windows.Forms.Keys.Divide
                                    ' Multiply is not in this list, unlike in the style view, so
                                    ' the keypad * key is not held back here and reaches the
                                    ' letter search.
                                    Case Windows.Forms.Keys.Add
                                    Case Windows.Forms.Keys.Subtract
                                    Case Windows.Forms.Keys.Decimal
                                    ' Keys.Enter and Keys.Return are one value, and the keypad
                                    ' Enter key reports the same code, so this one case covers
                                    ' both Enter keys.
                                    Case Windows.Forms.Keys.Enter
                                        ' Same steps as the skins double click above; keep both in
                                        ' step.
                                        Application.DoEvents()
                                        Application.DoEvents()
                                        LFP.Visible = False
                                        LAP.Visible = False
                                        LBP.Visible = False
                                        LCP.Visible = False
                                        LDP.Visible = False
                                        LEP.Visible = False
                                        ResetStreamStyle(1)
                                        ' Column 0 is read again from the array built at the top.
                                        ' Enter therefore applies whatever row text the caller
                                        ' passed in; the handler does not look the row up itself.
                                        XI_56AS8 = XIPrimaryArray(0)
                                        BeldaNixColorTheme = XI_56AS8
                                        ' Same inclusive range as the double click: 160 turns the
                                        ' flag on, 161 does not.
                                        Select Case Val(XI_56AS8)
                                            Case 140 To 160
                                                XI_33AD5 = True
                                                ThemeCrazyToolStripMenuItem.Checked = True
                                            Case Else
                                                'Do Nothing...
                                        End Select
                                        XI_COLINDEX = 1
                                        XIPreviewBuildUpdate()
                                        SetBuildColors()
                                        SetColorDialog()
                                        LFP.Visible = True
                                        LAP.Visible = True
                                        LBP.Visible = True
                                        LCP.Visible = True
                                        LDP.Visible = True
                                        LEP.Visible = True
                                        Application.DoEvents()
                                        Application.DoEvents()
                                    ' Delete has no statements here, so it removes nothing from
                                    ' the skins list.
                                    Case Windows.Forms.Keys.Delete
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.PageDown
                                        ' PageDown passes True and PageUp passes False to
                                        ' XI_Scroll, the same in every view.
                                        XIListViewSkins.XI_Scroll(True)
                                    Case Windows.Forms.Keys.PageUp
                                        XIListViewSkins.XI_Scroll(False)
                                    ' Keys.None is also unlisted, so a call whose e.KeyCode is
                                    ' Keys.None, as a mouse command may carry, reaches
                                    ' SearchLetter with that value as well.
                                    Case Else
                                        ' Any key not listed in this switch reaches the letter
                                        ' search with 2 as its last argument, every letter
                                        ' included. Digits, keypad keys, Enter, Delete and the
                                        ' page keys never do.
                                        SearchLetter(XIListViewSkins, e.KeyCode, 2)
                                End Select
                            ' The hidden-panel case for skins runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    ' The Something view covers several actions. Double click and Enter set the
                    ' row check, and F1, F2 and Space open the row editor. Ctrl+U undoes, menu
                    ' item 1 copies column 3, and the edit and check-box codes pass column 3 on to
                    ' the build setters.
                    Case "XIListViewSomething"
                        Select Case plBuild.Visible
                            Case True
                                Select Case XIPrimaryCode
                                    Case "XIRightClick"
                                        'UserControl Code Here...
                                    Case "XILeftClick"
                                        'UserControl Code Here...
                                    Case "XIDoubleClick"
                                        ' With StumbleBassy at 1, a row whose column 4 is exactly
                                        ' "Pro" only shows the Standard Edition question and
                                        ' XI_RowCheckSet is not called. Any other value, or any
                                        ' other StumbleBassy, goes straight to XI_RowCheckSet.
                                        Select Case StumbleBassy
                                            ' StumbleBassy is compared only with 1. Any other
                                            ' value, 0 included, skips the column 4 test, so
                                            ' XI_RowCheckSet runs for every row.
                                            Case 1
                                                Select Case XIPrimaryArray(4)
                                                    Case "Pro"
                                                        ' After the question the command switch ends and the
                                                        ' key switches still run, while the row's check is
                                                        ' left as it was.
                                                        XI_Question("XI Style...", Languages.LV_00XI2 & ": Standard Edition...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                    Case Else
                                                        XIListViewSomething.XI_RowCheckSet(XI_EMPTY, XI_FALSE, XI_FALSE)
                                                End Select
                                            Case Else
                                                XIListViewSomething.XI_RowCheckSet(XI_EMPTY, XI_FALSE, XI_FALSE)
                                        End Select
                                    Case "XIHeadsClick"
                                        'UserControl Code Here...
                                    Case "XIMenuClick"
                                        ' XISecondaryText is a String compared with the number 1,
                                        ' so the match is numeric and the text "1" picks the copy
                                        ' item.
                                        Select Case XISecondaryText
                                            Case 1
                                                ' Copies column 3. Clipboard.SetText throws on an
                                                ' empty string and the error is passed over, so an
                                                ' empty column copies nothing.
                                                My.Computer.Clipboard.SetText(XIPrimaryArray(3))
                                        End Select
                                    Case "XIPageSearch"
                                        'UserControl Code Here...
                                    Case "XIRowUndo"
                                        'UserControl Code Here...
                                    Case "XIRowEdit"
                                        ' Column 3 and column 1 go to XISetBuildVal. XICheckBox
                                        ' below also uses column 3, with XISecondaryText as the
                                        ' value.
                                        XISetBuildVal(XIPrimaryArray(3), XIPrimaryArray(1))
                                    Case "XIRowsDrop"
                                        'UserControl Code Here...
                                    Case "XIFilesDrop"
                                        'UserControl Code Here...
                                    Case "XICheckBox"
                                        ' XIRowEdit and XICheckBox both need a row of at least
                                        ' four fields. With fewer, reading column 3 throws, the
                                        ' whole setter call is skipped, and nothing is reported.
                                        XISetBuildCode(XIPrimaryArray(3), XISecondaryText)
                                    Case "XIGetText"
                                        ' This is set before the refresh so that XIGetPageInfo
                                        ' reports on the Something list. The page commands below
                                        ' leave the value as it is.
                                        CurrentListView = 2
                                        XIGetPageInfo()
                                    Case "XIDownArrow"
                                        'UserControl Code Here...
                                    Case "XIUpArrow"
                                        'UserControl Code Here...
                                    Case "XIPageGoTo"
                                        XIGetPageInfo()
                                    Case "XIPageGoBack"
                                        XIGetPageInfo()
                                    Case "XIPageGoFirst"
                                        XIGetPageInfo()
                                    Case "XIPageGoNext"
                                        XIGetPageInfo()
                                    Case "XIPageGoLast"
                                        XIGetPageInfo()
                                End Select
                                ' As in the skins view, the plain A to G cases are empty. The Ctrl
                                ' branch differs only in its U and V cases.
                                Select Case True
                                    Case e.Control = False
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                            Case Windows.Forms.Keys.G
                                        End Select
                                    Case e.Control = True
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                                'Do Nothing Here...
                                            Case Windows.Forms.Keys.G
                                            Case Windows.Forms.Keys.U
                                                ' Ctrl+U undoes through the list. U has no case in
                                                ' the plain-key switch below, so nothing else runs
                                                ' for it.
                                                XIListViewSomething.XI_RowUndo()
                                            ' Ctrl+V matches with nothing under it. V has no case
                                            ' in the plain-key switch either, so Ctrl+V does
                                            ' nothing in this view.
                                            Case Windows.Forms.Keys.V
                                        End Select
                                End Select
                                ' This key switch has no Case Else, so letters and any other key
                                ' not listed do nothing here. Unlike the skins and style lists,
                                ' the Something list has no letter search.
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.D0
                                    Case Windows.Forms.Keys.D1
                                    Case Windows.Forms.Keys.D2
                                    Case Windows.Forms.Keys.D3
                                    Case Windows.Forms.Keys.D4
                                    Case Windows.Forms.Keys.D5
                                    Case Windows.Forms.Keys.D6
                                    Case Windows.Forms.Keys.D7
                                    Case Windows.Forms.Keys.D8
                                    Case Windows.Forms.Keys.D9
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.NumPad0
                                    Case Windows.Forms.Keys.NumPad1
                                    Case Windows.Forms.Keys.NumPad2
                                    Case Windows.Forms.Keys.NumPad3
                                    Case Windows.Forms.Keys.NumPad4
                                    Case Windows.Forms.Keys.NumPad5
                                    Case Windows.Forms.Keys.NumPad6
                                    Case Windows.Forms.Keys.NumPad7
                                    Case Windows.Forms.Keys.NumPad8
                                    Case Windows.Forms.Keys.NumPad9
                                    Case Windows.Forms.Keys.NumLock
                                    Case Windows.Forms.Keys.Divide
                                    Case Windows.Forms.Keys.Add
                                    Case Windows.Forms.Keys.Subtract
                                    Case Windows.Forms.Keys.Decimal
                                    Case Windows.Forms.Keys.Delete
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.PageDown
                                        ' PageDown scrolls forward and PageUp scrolls back through
                                        ' the same XI_Scroll call used by the other views.
                                        XIListViewSomething.XI_Scroll(True)
                                    Case Windows.Forms.Keys.PageUp
                                        XIListViewSomething.XI_Scroll(False)
                                    Case Windows.Forms.Keys.F1
                                        ' A row whose column 1 is exactly "..." is not opened for
                                        ' editing. F1, F2 and Space share this test and the same
                                        ' edit call, so change them together.
                                        Select Case XIPrimaryArray(1)
                                            Case "..."
                                            Case Else
                                                XIListViewSomething.XI_RowEditText("1, 3, 4, 5", 2, 0, True)
                                        End Select
                                    Case Windows.Forms.Keys.F2
                                        Select Case XIPrimaryArray(1)
                                            Case "..."
                                            Case Else
                                                XIListViewSomething.XI_RowEditText("1, 3, 4, 5", 2, 0, True)
                                        End Select
                                    ' F3 to F12 match cases with nothing under them. Only F1 and
                                    ' F2 open the editor in this view.
                                    Case Windows.Forms.Keys.F3
                                    Case Windows.Forms.Keys.F4
                                    Case Windows.Forms.Keys.F5
                                    Case Windows.Forms.Keys.F6
                                    Case Windows.Forms.Keys.F7
                                    Case Windows.Forms.Keys.F8
                                    Case Windows.Forms.Keys.F9
                                    Case Windows.Forms.Keys.F10
                                    Case Windows.Forms.Keys.F11
                                    Case Windows.Forms.Keys.F12
                                    ' Keys.Return and Keys.Enter are the same value, so this is
                                    ' the Enter key. It makes the same "Pro" check as the double
                                    ' click but calls XI_RowCheckSet with 0, False, False instead
                                    ' of the empty and false constants.
                                    Case Windows.Forms.Keys.Return
                                        Select Case StumbleBassy
                                            Case 1
                                                Select Case XIPrimaryArray(4)
                                                    Case "Pro"
                                                        XI_Question("XI Style...", Languages.LV_00XI2 & ": Standard Edition...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                    Case Else
                                                        XIListViewSomething.XI_RowCheckSet(0, False, False)
                                                End Select
                                            Case Else
                                                XIListViewSomething.XI_RowCheckSet(0, False, False)
                                        End Select
                                    Case Windows.Forms.Keys.Space
                                        Select Case XIPrimaryArray(1)
                                            Case "..."
                                            Case Else
                                                XIListViewSomething.XI_RowEditText("1, 3, 4, 5", 2, 0, True)
                                        End Select
                                End Select
                            ' The hidden-panel case for the Something list runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    ' The style view handles only the double click, XIGetText and the five page
                    ' commands. Right and left clicks, menu, drop, edit and check-box codes match
                    ' no case here and do nothing.
                    Case "XIListViewStyle"
                        Select Case plBuild.Visible
                            Case True
                                Select Case XIPrimaryCode
                                    Case "XIDoubleClick"
                                        ' Unless the "Pro" check stops it, column 1 becomes
                                        ' XI_57AS8 and the preview is rebuilt. The Enter case
                                        ' below repeats this and must be kept in step.
                                        Select Case StumbleBassy
                                            ' With StumbleBassy at 1, a row whose column 4 is
                                            ' "Pro" gets the question instead. In that case
                                            ' XI_57AS8 keeps its current value and the preview is
                                            ' not rebuilt.
                                            Case 1
                                                Select Case XIPrimaryArray(4)
                                                    Case "Pro"
                                                        XI_Question("XI Style...", Languages.LV_00XI2 & ": Standard Edition...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                    Case Else
                                                        XI_57AS8 = XIPrimaryArray(1)
                                                        XIPreviewBuildUpdate()
                                                End Select
                                            Case Else
                                                XI_57AS8 = XIPrimaryArray(1)
                                                XIPreviewBuildUpdate()
                                        End Select
                                    Case "XIGetText"
                                        ' This records the style list as the current view before
                                        ' the refresh, for the page commands that follow.
                                        CurrentListView = 3
                                        XIGetPageInfo()
                                    Case "XIPageGoTo"
                                        XIGetPageInfo()
                                    Case "XIPageGoBack"
                                        XIGetPageInfo()
                                    Case "XIPageGoFirst"
                                        XIGetPageInfo()
                                    Case "XIPageGoNext"
                                        XIGetPageInfo()
                                    Case "XIPageGoLast"
                                        XIGetPageInfo()
                                End Select
                                ' Both Control branches are empty for A to G, and the style view
                                ' has no other Ctrl cases, so Ctrl combinations reach the key
                                ' switch unchanged.
                                Select Case True
                                    Case e.Control = False
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                            Case Windows.Forms.Keys.G
                                        End Select
                                    Case e.Control = True
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                                'Do Nothing Here...
                                            Case Windows.Forms.Keys.G
                                        End Select
                                End Select
                                ' Unlike the skins key switch, this one lists Multiply. The keypad
                                ' * key therefore neither acts nor starts a letter search in the
                                ' style view.
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.D0
                                    Case Windows.Forms.Keys.D1
                                    Case Windows.Forms.Keys.D2
                                    Case Windows.Forms.Keys.D3
                                    Case Windows.Forms.Keys.D4
                                    Case Windows.Forms.Keys.D5
                                    Case Windows.Forms.Keys.D6
                                    Case Windows.Forms.Keys.D7
                                    Case Windows.Forms.Keys.D8
                                    Case Windows.Forms.Keys.D9
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.NumPad0
                                    Case Windows.Forms.Keys.NumPad1
                                    Case Windows.Forms.Keys.NumPad2
                                    Case Windows.Forms.Keys.NumPad3
                                    Case Windows.Forms.Keys.NumPad4
                                    Case Windows.Forms.Keys.NumPad5
                                    Case Windows.Forms.Keys.NumPad6
                                    Case Windows.Forms.Keys.NumPad7
                                    Case Windows.Forms.Keys.NumPad8
                                    Case Windows.Forms.Keys.NumPad9
                                    Case Windows.Forms.Keys.NumLock
                                    Case Windows.Forms.Keys.Divide
                                    Case Windows.Forms.Keys.Multiply
                                    Case Windows.Forms.Keys.Subtract
                                    Case Windows.Forms.Keys.Add
                                    Case Windows.Forms.Keys.Decimal
                                    Case Windows.Forms.Keys.Enter
                                        Select Case StumbleBassy
                                            Case 1
                                                Select Case XIPrimaryArray(4)
                                                    Case "Pro"
                                                        XI_Question("XI Style...", Languages.LV_00XI2 & ": Standard Edition...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                    Case Else
                                                        XI_57AS8 = XIPrimaryArray(1)
                                                        XIPreviewBuildUpdate()
                                                End Select
                                            Case Else
                                                XI_57AS8 = XIPrimaryArray(1)
                                                XIPreviewBuildUpdate()
                                        End Select
                                    Case Windows.Forms.Keys.Delete
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.PageDown
                                        XIListViewStyle.XI_Scroll(True)
                                    Case Windows.Forms.Keys.PageUp
                                        XIListViewStyle.XI_Scroll(False)
                                    ' Unlisted keys, letters included, go to SearchLetter with the
                                    ' style list and 2, the same last argument the skins view
                                    ' uses.
                                    Case Else
                                        SearchLetter(XIListViewStyle, e.KeyCode, 2)
                                End Select
                            ' The hidden-panel case for the style list runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    ' The recent list, like the templates list, is not gated by plBuild.Visible,
                    ' so it answers while the build panel is hidden.
                    Case "XIListViewRecent"
                        ' The recent list handles only the double click, XIGetText and the five
                        ' page commands; any other code matches nothing.
                        Select Case XIPrimaryCode
                            Case "XIDoubleClick"
                                ' When XI_SaveChange is True the user is asked first. Yes saves
                                ' and carries on, or leaves when the save failed or was cancelled;
                                ' Cancel leaves before anything is loaded, and No carries on
                                ' without saving.
                                Select Case XI_SaveChange
                                    ' After XI_Question returns, the answer is read back from
                                    ' three fields of Ask. They are tested in three separate
                                    ' switches one after another, so the Yes test always runs
                                    ' before the Cancel test.
                                    Case True
                                        XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                                        Select Case Ask.XI_YESMSG
                                            Case XI_TRUE
                                                XISaveFileTry()
                                                If XI_SaveChange Then Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        ' This test also runs after a Yes whose save cleared the
                                        ' flag. Only a Cancel answer makes it leave.
                                        Select Case Ask.XI_CANMSG
                                            Case XI_TRUE
                                                Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        ' Nothing runs under the No answer. The load below goes
                                        ' ahead whenever neither Exit Sub above was taken.
                                        Select Case Ask.XI_NOMSG
                                            Case XI_TRUE
                                                'Do Nothing but continue...
                                        End Select
                                End Select
                                ' Column 4 names the recent project to load. Because errors are
                                ' passed over, the selection and focus steps below still run if
                                ' the load throws. The build list's selection is cleared and its
                                ' forced focus dropped before the recent list takes focus and
                                ' force, so the two lists do not both hold it afterwards.
                                Stream.GetRecent(XIPrimaryArray(4))
                                XIListViewBuild.XI_RowSelect(XI_EMPTY, XI_TRUE)
                                XIListViewBuild.XI_FocusForce = XI_FALSE
                                XIListViewRecent.Focus()
                                XIListViewRecent.XI_FocusForce = XI_TRUE
                            Case "XIGetText"
                                ' This records the recent list as the current view before the
                                ' refresh.
                                CurrentListView = 4
                                XIGetPageInfo()
                            Case "XIPageGoTo"
                                XIGetPageInfo()
                            Case "XIPageGoBack"
                                XIGetPageInfo()
                            Case "XIPageGoFirst"
                                XIGetPageInfo()
                            Case "XIPageGoNext"
                                XIGetPageInfo()
                            Case "XIPageGoLast"
                                XIGetPageInfo()
                        End Select
                        ' A to G match empty cases in both branches, and this view has no other
                        ' Ctrl cases, so holding Ctrl changes nothing in the recent list.
                        Select Case True
                            Case e.Control = False
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.A
                                    Case Windows.Forms.Keys.B
                                    Case Windows.Forms.Keys.C
                                    Case Windows.Forms.Keys.D
                                    Case Windows.Forms.Keys.E
                                    Case Windows.Forms.Keys.F
                                    Case Windows.Forms.Keys.G
                                End Select
                            Case e.Control = True
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.A
                                    Case Windows.Forms.Keys.B
                                    Case Windows.Forms.Keys.C
                                    Case Windows.Forms.Keys.D
                                    Case Windows.Forms.Keys.E
                                    Case Windows.Forms.Keys.F
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.G
                                End Select
                        End Select
                        ' There is no Case Else here, so keys not listed, letters D to Z among
                        ' them, do nothing in the recent list.
                        Select Case e.KeyCode
                            Case Windows.Forms.Keys.D0
                            Case Windows.Forms.Keys.D1
                            Case Windows.Forms.Keys.D2
                            Case Windows.Forms.Keys.D3
                            Case Windows.Forms.Keys.D4
                            Case Windows.Forms.Keys.D5
                            Case Windows.Forms.Keys.D6
                            Case Windows.Forms.Keys.D7
                            Case Windows.Forms.Keys.D8
                            Case Windows.Forms.Keys.D9
                            Case Windows.Forms.Keys.NumPad0
                            Case Windows.Forms.Keys.NumPad1
                            Case Windows.Forms.Keys.NumPad2
                            Case Windows.Forms.Keys.NumPad3
                            Case Windows.Forms.Keys.NumPad4
                            Case Windows.Forms.Keys.NumPad5
                            Case Windows.Forms.Keys.NumPad6
                            Case Windows.Forms.Keys.NumPad7
                            Case Windows.Forms.Keys.NumPad8
                            Case Windows.Forms.Keys.NumPad9
                            Case Windows.Forms.Keys.NumLock
                            Case Windows.Forms.Keys.Divide
                            Case Windows.Forms.Keys.Add
                            Case Windows.Forms.Keys.Subtract
                            Case Windows.Forms.Keys.Decimal
                            Case Windows.Forms.Keys.Enter
                                ' Enter repeats the double-click path above step for step; keep
                                ' the two alike.
                                Select Case XI_SaveChange
                                    Case True
                                        XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                                        Select Case Ask.XI_YESMSG
                                            Case XI_TRUE
                                                XISaveFileTry()
                                                If XI_SaveChange Then Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_CANMSG
                                            Case XI_TRUE
                                                Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_NOMSG
                                            Case XI_TRUE
                                                'Do Nothing Here...
                                        End Select
                                End Select
                                Stream.GetRecent(XIPrimaryArray(4))
                                XIListViewBuild.XI_RowSelect(XI_EMPTY, XI_TRUE)
                                XIListViewBuild.XI_FocusForce = XI_FALSE
                                XIListViewRecent.Focus()
                                XIListViewRecent.XI_FocusForce = XI_TRUE
                            Case Windows.Forms.Keys.Delete
                                ' Delete removes the entry keyed by column 4 and redraws the list.
                                ' ShowRecent still runs if the removal throws.
                                Stream.ColRecent.Remove(XIPrimaryArray(4))
                                Stream.ShowRecent()
                            ' PageDown and PageUp are the only keys here that scroll the recent
                            ' list.
                            Case Windows.Forms.Keys.PageDown
                                XIListViewRecent.XI_Scroll(True)
                            Case Windows.Forms.Keys.PageUp
                                XIListViewRecent.XI_Scroll(False)
                            ' F1 to F12 all match, and nothing runs under any of them.
                            Case Windows.Forms.Keys.F1
                            Case Windows.Forms.Keys.F2
                            Case Windows.Forms.Keys.F3
                            Case Windows.Forms.Keys.F4
                            Case Windows.Forms.Keys.F5
                            Case Windows.Forms.Keys.F6
                            Case Windows.Forms.Keys.F7
                            Case Windows.Forms.Keys.F8
                            Case Windows.Forms.Keys.F9
                            Case Windows.Forms.Keys.F10
                            Case Windows.Forms.Keys.F11
                            Case Windows.Forms.Keys.F12
                                'Do Nothing Here...
                            Case Windows.Forms.Keys.Space
                            ' Space, A, B and C match with no statements under them, so they do
                            ' nothing here, the same as any key that is not listed.
                            Case Windows.Forms.Keys.A
                            Case Windows.Forms.Keys.B
                            Case Windows.Forms.Keys.C
                        End Select
                        ' This Exit Sub ends the method just as falling through would, since
                        ' nothing runs after the outer switches.
                        Exit Sub
                    ' Like the recent list, the templates list answers whether or not plBuild is
                    ' shown. Double click, Enter and Space load the row's template, F5 opens
                    ' column 5 in Notepad, and XIGetText and the page commands refresh page info.
                    Case "XIListViewTemplates"
                        Select Case XIPrimaryCode
                            Case "XIDoubleClick"
                                ' One DoEvents runs before any check, so pending messages are
                                ' handled even when the template is then refused.
                                Application.DoEvents()
                                ' With StumbleBassy at 1, a template whose column 4 equals
                                ' TemplatesTypeOf shows the question and leaves before the save
                                ' prompt. Nothing is saved or loaded in that case.
                                Select Case StumbleBassy
                                    Case 1
                                        Select Case XIPrimaryArray(4)
                                            ' Case TemplatesTypeOf compares column 4 with the
                                            ' current value of TemplatesTypeOf, not with fixed
                                            ' text. When the two differ, the load goes on to the
                                            ' save prompt.
                                            Case TemplatesTypeOf
                                                XI_Question("XI Templates...", "Templates " & Languages.LV_00XI1 & "...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                Exit Sub
                                        End Select
                                End Select
                                ' This save prompt is the same Yes, Cancel, No sequence as in the
                                ' recent list. A change to the prompt there should be made here
                                ' and in the Enter and Space cases below.
                                Select Case XI_SaveChange
                                    Case True
                                        XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                                        Select Case Ask.XI_YESMSG
                                            Case XI_TRUE
                                                XISaveFileTry()
                                                If XI_SaveChange Then Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_CANMSG
                                            Case XI_TRUE
                                                Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_NOMSG
                                            Case XI_TRUE
                                                'Do Nothing but Continue...
                                        End Select
                                End Select
                                ' Column 5 is the template passed to the loader along with
                                ' "Templates", so rows here need at least six tab-separated
                                ' fields.
                                Stream.XI_LoadTemplates(XIPrimaryArray(5), "Templates")
                                XIListViewBuild.XI_RowSelect(XI_EMPTY, XI_TRUE)
                                XIListViewBuild.XI_FocusForce = XI_FALSE
                                XIListViewTemplates.Focus()
                                XIListViewTemplates.XI_FocusForce = XI_TRUE
                            Case "XIGetText"
                                ' This records the templates list as the current view before the
                                ' refresh.
                                CurrentListView = 5
                                XIGetPageInfo()
                            Case "XIPageGoTo"
                                XIGetPageInfo()
                            Case "XIPageGoBack"
                                XIGetPageInfo()
                            Case "XIPageGoFirst"
                                XIGetPageInfo()
                            Case "XIPageGoNext"
                                XIGetPageInfo()
                            Case "XIPageGoLast"
                                XIGetPageInfo()
                        End Select
                        ' A to G match empty cases in both branches, and there are no other Ctrl
                        ' cases, so Ctrl combinations do nothing special in the templates list.
                        Select Case True
                            Case e.Control = False
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.A
                                    Case Windows.Forms.Keys.B
                                    Case Windows.Forms.Keys.C
                                    Case Windows.Forms.Keys.D
                                    Case Windows.Forms.Keys.E
                                    Case Windows.Forms.Keys.F
                                    Case Windows.Forms.Keys.G
                                End Select
                            Case e.Control = True
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.A
                                    Case Windows.Forms.Keys.B
                                    Case Windows.Forms.Keys.C
                                    Case Windows.Forms.Keys.D
                                    Case Windows.Forms.Keys.E
                                    Case Windows.Forms.Keys.F
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.G
                                End Select
                        End Select
                        ' There is no Case Else, so keys not listed, letters D to Z included, do
                        ' nothing in the templates list.
                        Select Case e.KeyCode
                            Case Windows.Forms.Keys.D0
                            Case Windows.Forms.Keys.D1
                            Case Windows.Forms.Keys.D2
                            Case Windows.Forms.Keys.D3
                            Case Windows.Forms.Keys.D4
                            Case Windows.Forms.Keys.D5
                            Case Windows.Forms.Keys.D6
                            Case Windows.Forms.Keys.D7
                            Case Windows.Forms.Keys.D8
                            Case Windows.Forms.Keys.D9
                            Case Windows.Forms.Keys.NumPad0
                            Case Windows.Forms.Keys.NumPad1
                            Case Windows.Forms.Keys.NumPad2
                            Case Windows.Forms.Keys.NumPad3
                            Case Windows.Forms.Keys.NumPad4
                            Case Windows.Forms.Keys.NumPad5
                            Case Windows.Forms.Keys.NumPad6
                            Case Windows.Forms.Keys.NumPad7
                            Case Windows.Forms.Keys.NumPad8
                            Case Windows.Forms.Keys.NumPad9
                            Case Windows.Forms.Keys.NumLock
                            Case Windows.Forms.Keys.Divide
                            Case Windows.Forms.Keys.Add
                            Case Windows.Forms.Keys.Subtract
                            Case Windows.Forms.Keys.Decimal
                            ' Enter, and Space further down, repeat the double-click steps
                            ' exactly. A change to one must be made in all three.
                            Case Windows.Forms.Keys.Enter
                                Application.DoEvents()
                                Select Case StumbleBassy
                                    Case 1
                                        Select Case XIPrimaryArray(4)
                                            Case TemplatesTypeOf
                                                XI_Question("XI Templates...", "Templates " & Languages.LV_00XI1 & "...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                Exit Sub
                                        End Select
                                End Select
                                Select Case XI_SaveChange
                                    Case True
                                        XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                                        Select Case Ask.XI_YESMSG
                                            Case XI_TRUE
                                                XISaveFileTry()
                                                If XI_SaveChange Then Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_CANMSG
                                            Case XI_TRUE
                                                Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_NOMSG
                                            Case XI_TRUE
                                                'Do Nothing Here...
                                        End Select
                                End Select
                                Stream.XI_LoadTemplates(XIPrimaryArray(5), "Templates")
                                XIListViewBuild.XI_RowSelect(XI_EMPTY, XI_TRUE)
                                XIListViewBuild.XI_FocusForce = XI_FALSE
                                XIListViewTemplates.Focus()
                                XIListViewTemplates.XI_FocusForce = XI_TRUE
                            ' Delete has no statements here, so unlike in the recent list it
                            ' removes nothing from the templates list.
                            Case Windows.Forms.Keys.Delete
                            Case Windows.Forms.Keys.PageDown
                                XIListViewTemplates.XI_Scroll(True)
                            Case Windows.Forms.Keys.PageUp
                                XIListViewTemplates.XI_Scroll(False)
                            ' F1 to F4 match with nothing under them. F5 is the only function key
                            ' that acts in this view.
                            Case Windows.Forms.Keys.F1
                            Case Windows.Forms.Keys.F2
                            Case Windows.Forms.Keys.F3
                            Case Windows.Forms.Keys.F4
                            ' Process.Start does not wait for Notepad, so the handler returns at
                            ' once. If the row has fewer than six fields, reading column 5 throws
                            ' and Notepad is not started.
                            Case Windows.Forms.Keys.F5
                                ' F5 opens column 5 in Notepad, passing the text as it stands as
                                ' the argument.
                                Process.Start("notepad.exe", XIPrimaryArray(5))
                            Case Windows.Forms.Keys.F6
                            Case Windows.Forms.Keys.F7
                            Case Windows.Forms.Keys.F8
                            Case Windows.Forms.Keys.F9
                            Case Windows.Forms.Keys.F10
                            Case Windows.Forms.Keys.F11
                            Case Windows.Forms.Keys.F12
                                'Do Nothing Here...
                            Case Windows.Forms.Keys.Space
                                Application.DoEvents()
                                Select Case StumbleBassy
                                    Case 1
                                        Select Case XIPrimaryArray(4)
                                            Case TemplatesTypeOf
                                                XI_Question("XI Templates...", "Templates " & Languages.LV_00XI1 & "...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                                                Exit Sub
                                        End Select
                                End Select
                                Select Case XI_SaveChange
                                    Case True
                                        XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                                        Select Case Ask.XI_YESMSG
                                            Case XI_TRUE
                                                XISaveFileTry()
                                                If XI_SaveChange Then Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_CANMSG
                                            Case XI_TRUE
                                                Exit Sub
                                            Case Else
                                                'Do Nothing Here...
                                        End Select
                                        Select Case Ask.XI_NOMSG
                                            Case XI_TRUE
                                                'Do Nothing Here...
                                        End Select
                                End Select
                                Stream.XI_LoadTemplates(XIPrimaryArray(5), "Templates")
                                XIListViewBuild.XI_RowSelect(XI_EMPTY, XI_TRUE)
                                XIListViewBuild.XI_FocusForce = XI_FALSE
                                XIListViewTemplates.Focus()
                                XIListViewTemplates.XI_FocusForce = XI_TRUE
                            ' A, B and C match with no statements, so they do nothing, the same as
                            ' unlisted keys.
                            Case Windows.Forms.Keys.A
                            Case Windows.Forms.Keys.B
                            Case Windows.Forms.Keys.C
                        End Select
                        ' As in the recent list, this Exit Sub ends the method just as falling
                        ' through would.
                        Exit Sub
                    ' In the font view, double click and Enter apply column 2 with XI_TRUE.
                    ' XIGetText refreshes page info and then applies the same column with
                    ' XI_FALSE, and unlisted keys go to Alphabet.
                    Case "XIListViewFont"
                        Select Case plBuild.Visible
                            Case True
                                Select Case XIPrimaryCode
                                    Case "XIDoubleClick"
                                        ' Double click and Enter call SetFont with XI_TRUE, while
                                        ' XIGetText passes the same column with XI_FALSE.
                                        SetFont(XIPrimaryArray(2), XI_TRUE)
                                    Case "XIGetText"
                                        CurrentListView = 6
                                        XIGetPageInfo()
                                        ' A row with fewer than three fields still gets its page
                                        ' info refreshed, because the throw on column 2 skips only
                                        ' this SetFont call.
                                        SetFont(XIPrimaryArray(2), XI_FALSE)
                                    Case "XIDownArrow"
                                        'UserControl Code Here...
                                    Case "XIUpArrow"
                                        'UserControl Code Here...
                                    Case "XIPageGoTo"
                                        XIGetPageInfo()
                                    Case "XIPageGoBack"
                                        XIGetPageInfo()
                                    Case "XIPageGoFirst"
                                        XIGetPageInfo()
                                    Case "XIPageGoNext"
                                        XIGetPageInfo()
                                    Case "XIPageGoLast"
                                        XIGetPageInfo()
                                End Select
                                ' The Control switch here is empty for A to G in both branches, so
                                ' the key switch below decides what each key does.
                                Select Case True
                                    Case e.Control = False
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                            Case Windows.Forms.Keys.G
                                        End Select
                                    Case e.Control = True
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                                'Do Nothing Here...
                                            Case Windows.Forms.Keys.G
                                        End Select
                                End Select
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.D0
                                    Case Windows.Forms.Keys.D1
                                    Case Windows.Forms.Keys.D2
                                    Case Windows.Forms.Keys.D3
                                    Case Windows.Forms.Keys.D4
                                    Case Windows.Forms.Keys.D5
                                    Case Windows.Forms.Keys.D6
                                    Case Windows.Forms.Keys.D7
                                    Case Windows.Forms.Keys.D8
                                    Case Windows.Forms.Keys.D9
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.NumPad0
                                    Case Windows.Forms.Keys.NumPad1
                                    Case Windows.Forms.Keys.NumPad2
                                    Case Windows.Forms.Keys.NumPad3
                                    Case Windows.Forms.Keys.NumPad4
                                    Case Windows.Forms.Keys.NumPad5
                                    Case Windows.Forms.Keys.NumPad6
                                    Case Windows.Forms.Keys.NumPad7
                                    Case Windows.Forms.Keys.NumPad8
                                    Case Windows.Forms.Keys.NumPad9
                                    Case Windows.Forms.Keys.NumLock
                                    Case Windows.Forms.Keys.Divide
                                    Case Windows.Forms.Keys.Add
                                    Case Windows.Forms.Keys.Subtract
                                    Case Windows.Forms.Keys.Decimal
                                    Case Windows.Forms.Keys.Enter
                                        SetFont(XIPrimaryArray(2), XI_TRUE)
                                    Case Windows.Forms.Keys.Delete
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.PageDown
                                        ' PageDown and PageUp scroll the font list and do not
                                        ' reach Alphabet.
                                        XIListViewFont.XI_Scroll(True)
                                    Case Windows.Forms.Keys.PageUp
                                        XIListViewFont.XI_Scroll(False)
                                    Case Else
                                        ' Unlisted keys, every letter included, go to Alphabet
                                        ' with 1 as its last argument rather than to SearchLetter.
                                        Alphabet(XIListViewFont, e.KeyCode, 1)
                                End Select
                            ' The hidden-panel case for the font list runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    ' In the text view, double click and Enter store column 3 and the TLN text and
                    ' either fill an empty TLN or queue a row update. XIGetText and the page
                    ' commands refresh page info.
                    Case "XIListViewText"
                        Select Case plBuild.Visible
                            Case True
                                Select Case XIPrimaryCode
                                    Case "XIDoubleClick"
                                        ' Column 3 goes to XI_30FO1 and the current TLN text to
                                        ' XI_30FO2. An empty TLN is filled with XI_TRUE and no row
                                        ' update is queued.
                                        XI_30FO1 = XIPrimaryArray(3)
                                        ' TLN.Text is read only after column 3 is stored. XI_30FO2
                                        ' keeps the text as it was before this handler changes
                                        ' TLN, so after an empty TLN is filled, XI_30FO2 still
                                        ' holds the empty value.
                                        XI_30FO2 = TLN.Text
                                        Select Case XI_30FO2
                                            Case XI_EMPTY
                                                TLN.Text = XI_TRUE
                                            Case Else
                                                XIUpdateRows = XI_TRUE
                                                TmUpdate.Enabled = XI_FALSE
                                                ' Turning the timer off and on again restarts its
                                                ' 100 ms count. With several picks in quick
                                                ' succession, the first tick comes 100 ms after the
                                                ' last one. XIUpdateRows is set before the restart
                                                ' so it is already in place when the tick arrives.
                                                TmUpdate.Interval = 100
                                                ' Nothing in this handler clears XIUpdateRows or
                                                ' stops the timer after it fires.
                                                TmUpdate.Enabled = XI_TRUE
                                        End Select
                                    Case "XIGetText"
                                        ' This records the text list as the current view before
                                        ' the refresh.
                                        CurrentListView = 7
                                        XIGetPageInfo()
                                    Case "XIRowEdit"
                                        'UserControl Code Here...
                                    Case "XIDownArrow"
                                        'UserControl Code Here...
                                    Case "XIUpArrow"
                                        'UserControl Code Here...
                                    Case "XIPageGoTo"
                                        XIGetPageInfo()
                                    Case "XIPageGoBack"
                                        XIGetPageInfo()
                                    Case "XIPageGoFirst"
                                        XIGetPageInfo()
                                    Case "XIPageGoNext"
                                        XIGetPageInfo()
                                    Case "XIPageGoLast"
                                        XIGetPageInfo()
                                End Select
                                Select Case True
                                    Case e.Control = False
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                            Case Windows.Forms.Keys.G
                                        End Select
                                    Case e.Control = True
                                        Select Case e.KeyCode
                                            Case Windows.Forms.Keys.A
                                            Case Windows.Forms.Keys.B
                                            Case Windows.Forms.Keys.C
                                            Case Windows.Forms.Keys.D
                                            Case Windows.Forms.Keys.E
                                            Case Windows.Forms.Keys.F
                                                'Do Nothing Here...
                                            Case Windows.Forms.Keys.G
                                        End Select
                                End Select
                                ' This key switch ends in an empty Case Else. In the text view,
                                ' letters and other unlisted keys neither search nor act.
                                Select Case e.KeyCode
                                    Case Windows.Forms.Keys.D0
                                    Case Windows.Forms.Keys.D1
                                    Case Windows.Forms.Keys.D2
                                    Case Windows.Forms.Keys.D3
                                    Case Windows.Forms.Keys.D4
                                    Case Windows.Forms.Keys.D5
                                    Case Windows.Forms.Keys.D6
                                    Case Windows.Forms.Keys.D7
                                    Case Windows.Forms.Keys.D8
                                    Case Windows.Forms.Keys.D9
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.NumPad0
                                    Case Windows.Forms.Keys.NumPad1
                                    Case Windows.Forms.Keys.NumPad2
                                    Case Windows.Forms.Keys.NumPad3
                                    Case Windows.Forms.Keys.NumPad4
                                    Case Windows.Forms.Keys.NumPad5
                                    Case Windows.Forms.Keys.NumPad6
                                    Case Windows.Forms.Keys.NumPad7
                                    Case Windows.Forms.Keys.NumPad8
                                    Case Windows.Forms.Keys.NumPad9
                                    Case Windows.Forms.Keys.NumLock
                                    Case Windows.Forms.Keys.Divide
                                    Case Windows.Forms.Keys.Add
                                    Case Windows.Forms.Keys.Subtract
                                    Case Windows.Forms.Keys.Decimal
                                    Case Windows.Forms.Keys.Enter
                                        ' Enter repeats the double-click steps above; keep both in
                                        ' step.
                                        XI_30FO1 = XIPrimaryArray(3)
                                        XI_30FO2 = TLN.Text
                                        Select Case XI_30FO2
                                            Case XI_EMPTY
                                                TLN.Text = XI_TRUE
                                            Case Else
                                                XIUpdateRows = XI_TRUE
                                                TmUpdate.Enabled = XI_FALSE
                                                TmUpdate.Interval = 100
                                                TmUpdate.Enabled = XI_TRUE
                                        End Select
                                    Case Windows.Forms.Keys.Delete
                                        'Do Nothing Here...
                                    Case Windows.Forms.Keys.PageDown
                                        ' PageDown and PageUp are the only keys besides Enter that
                                        ' act in the text view.
                                        XIListViewText.XI_Scroll(True)
                                    Case Windows.Forms.Keys.PageUp
                                        XIListViewText.XI_Scroll(False)
                                    Case Else
                                        'Do Nothing Here...
                                End Select
                            ' The hidden-panel case for the text list runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    ' The build list does several things. Double click, Enter and Space set the
                    ' row check, and a header click sorts. Dropped rows and files add rows, Delete
                    ' removes, and D2 and F2 edit. Ctrl+A selects all and Ctrl+U undoes, while the
                    ' text and page codes run nothing here.
                    Case "XIListViewBuild"
                        Select Case plBuild.Visible
                            Case True
                                ' The With block evaluates XIListViewBuild once, and every call
                                ' below that starts with a dot goes to that list.
                                With XIListViewBuild 'DrareLor.DrareLor
                                    Select Case XIPrimaryCode
                                        Case "XIRightClick"
                                            'UserControl Code Here...
                                        Case "XILeftClick"
                                            'UserControl Code Here...
                                        Case "XIDoubleClick"
                                            ' This is the same call, with the same arguments, that
                                            ' Enter and Space make below.
                                            .XI_RowCheckSet(XI_EMPTY, XI_FALSE, XI_FALSE)
                                        Case "XIHeadsClick"
                                            ' A header click rebuilds the rows in ascending order
                                            ' on the clicked column XIPrimaryIndex, then calls
                                            ' XI_SortTrack with XI_FALSE.
                                            .XI_RowsBuild(SortOrder.Ascending, XIPrimaryIndex, XI_TRUE)
                                            .XI_SortTrack(XI_FALSE)
                                        Case "XIMenuClick"
                                            ' XISecondaryText is matched as a number from 1 to 7,
                                            ' and each shows its own fixed message. Any other
                                            ' number falls to the empty Case Else.
                                            Select Case XISecondaryText
                                                Case 1
                                                    MsgBox("MenuItem 1.")
                                                Case 2
                                                    MsgBox("MenuItem 2.")
                                                Case 3
                                                    MsgBox("MenuItem 3.")
                                                Case 4
                                                    MsgBox("MenuItem 4.")
                                                Case 5
                                                    MsgBox("MenuItem 5.")
                                                Case 6
                                                    MsgBox("MenuItem 6.")
                                                Case 7
                                                    MsgBox("MenuItem 7.")
                                                Case Else
                                                    'Do Nothing Here...
                                            End Select
                                        Case "XIPageSearch"
                                            'UserControl Code Here...
                                        Case "XIRowUndo"
                                            'UserControl Code Here...
                                        Case "XIRowEdit"
                                            'UserControl Code Here...
                                        Case "XIRowsDrop"
                                            ' For dropped rows, XISecondaryText is passed both as
                                            ' the row text and as the second argument.
                                            .XI_RowsCreate(XISecondaryText, XISecondaryText, _
                                                           "-, -, -", _
                                                           FontStyle.Regular,
                                                           XI_TRUE, _
                                                           XI_EMPTY, _
                                                           "FileName", _
                                                           XI_EMPTY, _
                                                           "FileName", _
                                                           XI_EMPTY, _
                                                           "{XITextStyle}", _
                                                           XI_EMPTY, _
                                                           "", XI_TRUE)
                                        Case "XIFilesDrop"
                                            ' FileInfo's constructor throws on an empty or
                                            ' malformed path, and Length throws when the path is
                                            ' missing or is a folder. Either error is passed over,
                                            ' and the whole XI_RowsCreate statement below is
                                            ' skipped, so no row is added.
                                            Dim XIFileInfo As New IO.FileInfo(XISecondaryText)
                                            ' The row text is four tab-separated fields: the
                                            ' converted size, the full path, the word FileDrop and
                                            ' an empty last field. A 2048-byte file a.txt gives
                                            ' XI_FoxConvertBytes(2048), a tab, the path, a tab,
                                            ' FileDrop and a trailing tab.
                                            .XI_RowsCreate(.XI_FoxConvertBytes(XIFileInfo.Length) & vbTab & XISecondaryText & vbTab & "FileDrop" & vbTab & "", XISecondaryText, _
                                                           "-, -, -", _
                                                           FontStyle.Regular,
                                                           XI_TRUE, _
                                                           XI_EMPTY, _
                                                           "FileName", _
                                                           XI_EMPTY, _
                                                           "FileName", _
                                                           XI_EMPTY, _
                                                           "{XITextStyle}", XI_EMPTY, "", XI_TRUE)
                                        ' The check-box, text and page codes run nothing for the
                                        ' build list. A page change here therefore refreshes no
                                        ' page info, and CurrentListView keeps whatever value the
                                        ' last view set.
                                        Case "XICheckBox"
                                            'UserControl Code Here...
                                        Case "XIGetText"
                                            'UserControl Code Here...
                                        Case "XIDownArrow"
                                            'UserControl Code Here...
                                        Case "XIUpArrow"
                                            'UserControl Code Here...
                                        Case "XIPageGoTo"
                                            'UserControl Code Here...
                                        Case "XIPageGoBack"
                                            'UserControl Code Here...
                                        Case "XIPageGoFirst"
                                            'UserControl Code Here...
                                        Case "XIPageGoNext"
                                            'UserControl Code Here...
                                        Case "XIPageGoLast"
                                            'UserControl Code Here...
                                    End Select
                                    ' e.Control only chooses the Ctrl cases here. The plain-key
                                    ' switch below still runs with the same KeyCode, since KeyCode
                                    ' holds no modifier, so a Ctrl combination also reaches the
                                    ' plain case for its letter.
                                    Select Case e.Control
                                        Case True
                                            Select Case e.KeyCode
                                                Case Windows.Forms.Keys.A
                                                    ' A worked case: Ctrl+A first selects every row
                                                    ' here. The plain switch below then also matches A
                                                    ' and shows its message, so Ctrl+A does both.
                                                    .XI_RowSelectAll()
                                                Case Windows.Forms.Keys.B
                                                Case Windows.Forms.Keys.C
                                                Case Windows.Forms.Keys.D
                                                Case Windows.Forms.Keys.E
                                                Case Windows.Forms.Keys.F
                                                Case Windows.Forms.Keys.G
                                                Case Windows.Forms.Keys.U
                                                    ' Ctrl+U undoes through the build list. The plain U
                                                    ' case below is empty, so nothing more runs for it.
                                                    .XI_RowUndo()
                                                ' Ctrl+X, Ctrl+Y and Ctrl+Z match with nothing under
                                                ' them, and their plain cases below are empty too.
                                                Case Windows.Forms.Keys.X
                                                Case Windows.Forms.Keys.Y
                                                Case Windows.Forms.Keys.Z
                                            End Select
                                    End Select
                                    ' There is no Case Else here, so keys that are not listed do
                                    ' nothing for the build list.
                                    Select Case e.KeyCode
                                        Case Windows.Forms.Keys.D0
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D1
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D2
                                            ' D2 and F2 open the row editor with the same
                                            ' arguments; keep them alike.
                                            .XI_RowEditText("0, 0, 0, 0, 0, 0", XI_EMPTY, XI_EMPTY, XI_TRUE)
                                        Case Windows.Forms.Keys.D3
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D4
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D5
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D6
                                        Case Windows.Forms.Keys.D7
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D8
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D9
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad0
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad1
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad2
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad3
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad4
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad5
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad6
                                        Case Windows.Forms.Keys.NumPad7
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad8
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumPad9
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.NumLock
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Divide
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Add
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Subtract
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Decimal
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Enter
                                            ' Enter, Space and the double click all call
                                            ' XI_RowCheckSet with the same arguments.
                                            .XI_RowCheckSet(XI_EMPTY, XI_FALSE, XI_FALSE)
                                        Case Windows.Forms.Keys.Escape
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Delete
                                            ' Delete calls XI_RowRemove with XI_TRUE, and this
                                            ' handler asks for no confirmation first.
                                            .XI_RowRemove(XI_TRUE)
                                        ' Home and End match with nothing under them, so this
                                        ' handler does not move within the list for them.
                                        Case Windows.Forms.Keys.Home
                                        Case Windows.Forms.Keys.End
                                        Case Windows.Forms.Keys.PageDown
                                            ' Here PageDown and PageUp pass XI_TRUE and XI_FALSE,
                                            ' where the other views pass True and False directly.
                                            .XI_Scroll(XI_TRUE)
                                        Case Windows.Forms.Keys.PageUp
                                            .XI_Scroll(XI_FALSE)
                                        Case Windows.Forms.Keys.Insert
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.A
                                            ' MsgBox waits until the user closes it, so the
                                            ' handler does not return until then. The same holds
                                            ' for the B message and the menu messages above.
                                            MsgBox("You Press A Key...")
                                        Case Windows.Forms.Keys.B
                                            MsgBox("You Press B Key...")
                                        Case Windows.Forms.Keys.C
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.D
                                        ' The letters D to Z all match cases with nothing under
                                        ' them. Apart from A and B, a letter key has no effect in
                                        ' the build list.
                                        Case Windows.Forms.Keys.E
                                        Case Windows.Forms.Keys.F
                                        Case Windows.Forms.Keys.G
                                        Case Windows.Forms.Keys.H
                                        Case Windows.Forms.Keys.I
                                        Case Windows.Forms.Keys.J
                                        Case Windows.Forms.Keys.K
                                        Case Windows.Forms.Keys.L
                                        Case Windows.Forms.Keys.M
                                        Case Windows.Forms.Keys.N
                                        Case Windows.Forms.Keys.O
                                        Case Windows.Forms.Keys.P
                                        Case Windows.Forms.Keys.Q
                                        Case Windows.Forms.Keys.R
                                        Case Windows.Forms.Keys.S
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.T
                                        Case Windows.Forms.Keys.U
                                        Case Windows.Forms.Keys.V
                                        Case Windows.Forms.Keys.W
                                        Case Windows.Forms.Keys.X
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Y
                                        Case Windows.Forms.Keys.Z
                                        ' F1 runs nothing. Of the function keys, only F2 acts
                                        ' here, opening the same editor as D2.
                                        Case Windows.Forms.Keys.F1
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F2
                                            .XI_RowEditText("0, 0, 0, 0, 0, 0", XI_EMPTY, XI_EMPTY, XI_TRUE)
                                        Case Windows.Forms.Keys.F3
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F4
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F5
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F6
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F7
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F8
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F9
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F10
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F11
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.F12
                                            'Do Nothing Here...
                                        Case Windows.Forms.Keys.Space
                                            ' Space sets the row check the same way the double
                                            ' click and Enter do.
                                            .XI_RowCheckSet(XI_EMPTY, XI_FALSE, XI_FALSE)
                                    End Select
                                End With
                            ' The hidden-panel case for the build list runs nothing.
                            Case False
                                'Do Nothing Here...
                        End Select
                    Case Else
                        'Do Nothing Here...
                End Select
            ' With the release flag off, the method returns having done nothing: the Split and
            ' every view branch are skipped.
            Case False
                'Do Nothing Here...
        End Select
    End Sub

End Class
