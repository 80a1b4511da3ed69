' Handles row selection, arrow-key navigation and in-place cell editing for the DrareLor row list.
' Mouse clicks and key presses turn the hovered or selected row into SelectedIndex and
' RowSelected, move between pages with the XI_Page calls, and report each action by name through
' CommandCentral. Editing takes two steps. XI_RowEditText copies one tab-separated field of the
' selected row into BralerioEdit, places the BralerioTeck panel over the cell and records the row,
' column and text in the EditMem fields. XI_EditEnd later reads those fields, checks the text
' against words registered by XI_RowEditLock, and writes the rebuilt row back into RowColl and
' RowOrchid. Every method runs under On Error Resume Next, so a failing statement is skipped
' rather than ending the method.
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles a click on the row area. Nothing happens when there are no rows or no drawn rows. A
    ''' click outside the drawn rows resets the double-click count and returns before any command is
    ''' raised, so a right click there raises no XIRightClick.
    ''' </summary>
    Private Sub RowMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        Select Case RowColl.Count
            Case 0
                Exit Sub
        End Select
        Select Case DrawRowsCount
            Case 0
                Exit Sub
        End Select

        ' The menu is hidden on every click and, for a right click with XI_EnableMenu on, moved to
        ' the pointer. This runs before the row bounds check, so it also happens over empty space.
        XI_MenuShow(False)

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Select Case XI_EnableMenu
                    Case True
                        XI_MenuPosition(e.X, e.Y)
                End Select
        End Select

        ' XI_MouseMove is the zero-based hovered row, with -1 for none. Example: with
        ' DrawRowsCount 5, a value of 5 exceeds DrawRowsCount - 1 and counts as empty space.
        Select Case XI_MouseMove
            Case -1
                DoubleClickCount = 1
                Exit Sub
            Case Is > XI_RowsShows
                DoubleClickCount = 1
                Exit Sub
            Case Is > DrawRowsCount - 1
                DoubleClickCount = 1
                Exit Sub
        End Select

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                BookMarkPage = -1
                BookMarkIndex = "None"
                MultiSelectAll = True
                XI_DragCheckName = ""
                ' SelectedIndex is the one-based position on the page, so hovered row 2 becomes 3.
                ' RowSelected takes the same number and is used as the RowColl index.
                SelectedIndex = XI_MouseMove + 1
                RowSelected = SelectedIndex
                XI_RowColumnClick()

                ' A plain click drops any multi-selection and builds the drag name from the
                ' control name, flag 0 and the row text. A Ctrl click adds to the selection and
                ' uses flag 1 with XIMultiDrops. A Ctrl click with CanMultiSelect off leaves here,
                ' so no bookmark, click command or focus timer follows.
                Select Case My.Computer.Keyboard.CtrlKeyDown
                    Case False
                        MultiSelect(False, False)
                        XIMultiDrops = ""
                        XI_DragCheckName = Name & "-{XID}-" & "0" & "-{XID}-" & RowColl(RowSelected)
                        XI_Redraw(False, True)
                    Case True
                        Select Case CanMultiSelect
                            Case True
                                MultiSelect(True, False)
                                XI_DragCheckName = Name & "-{XID}-" & "1" & "-{XID}-" & XIMultiDrops
                                XI_Redraw(False, True)
                            Case False
                                Exit Sub
                        End Select
                End Select

                XI_BookMark(PageCurrent + 1)

                GetPageInfo()
                ' With XI_RowDrop on, every left click starts a drag; otherwise only when
                ' XI_Dragable is on. DoDragDrop runs its own message loop until the drag ends, so
                ' the double-click count below is updated only afterwards.
                Select Case XI_RowDrop
                    Case False
                        Select Case XI_Dragable
                            Case True
                                BralerioItems.DoDragDrop(BralerioItems, DragDropEffects.Move)
                        End Select
                    Case True
                        BralerioItems.DoDragDrop(BralerioItems, DragDropEffects.Move)
                End Select

                ' XI_CheckDoubleClick keeps the last clicked SelectedIndex, with 0 meaning none.
                ' Trace on row 3: the first click stores 3 with count 1; the second raises the
                ' count to 2 and arms TmSensitive; a third while the count is 2 raises
                ' XIDoubleClick and resets the count to 1. A click on another row restarts at 1.
                Select Case XI_CheckDoubleClick
                    Case 0
                        XI_CheckDoubleClick = SelectedIndex
                        DoubleClickCount = 1
                    Case SelectedIndex
                        Select Case DoubleClickCount
                            Case 2
                                DoubleClickCount = 1
                                CommandCentral("XIDoubleClick", "")
                            Case Else
                                DoubleClickCount = DoubleClickCount + 1
                        End Select
                        ' TmSensitive is armed for 300 ms with SensitiveCode ForceDoubleClick only
                        ' when it is not already running, so repeated clicks do not extend the
                        ' window.
                        Select Case TmSensitive.Enabled
                            Case False
                                SensitiveCode = "ForceDoubleClick"
                                TmSensitive.Enabled = False
                                TmSensitive.Interval = 300
                                TmSensitive.Enabled = True
                        End Select
                    Case Else
                        XI_CheckDoubleClick = SelectedIndex
                        DoubleClickCount = 1
                End Select
                ActivateMouseDown = False
        End Select


        ' The click command is raised after selection, drag and double-click handling, so
        ' CommandCentral sees the new SelectedIndex.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                CommandCentral("XIRightClick", "")
            Case Windows.Forms.MouseButtons.Left
                CommandCentral("XILeftClick", "")
        End Select

        TmFocus.Interval = 10
        TmFocus.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears every selection marker: multi-selection is turned off, the bookmark is reset, and
    ''' SelectedIndex and RowSelected are set to -1, which the key and edit code read as no
    ''' selection. It then redraws and refreshes the page info.
    ''' </summary>
    Private Sub BralerioZeroPoint()
        On Error Resume Next
        MultiSelectAll = False
        MultiLines = False
        MultiSelect(False, False)
        BookMarkPage = -1
        BookMarkIndex = "None"
        SelectedIndex = -1
        RowSelected = -1
        XI_Redraw(True, False)
        GetPageInfo()
        TmFocus.Interval = 10
        TmFocus.Enabled = True
        Exit Sub
    End Sub

    Private Sub BralerioItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioItems.Click
        On Error Resume Next
        TmFocus.Interval = 10
        TmFocus.Enabled = True
    End Sub

    ''' <summary>
    ''' XIKeyDownRelease acts as a re-entry guard. It is cleared while a key is handled and set
    ''' again afterwards, so a key that arrives during the Application.DoEvents calls in
    ''' InTurnKeyDown is ignored.
    ''' </summary>
    Private Sub BralerioItems_PreviewKeyDown(ByVal sender As Object,
                                            ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
        Handles BralerioItems.PreviewKeyDown
        On Error Resume Next
        Select Case XIKeyDownRelease
            Case False
                Exit Sub
            Case True
                XIKeyDownRelease = False
        End Select

        ' e.Control is a Boolean. True converts to -1, so the And leaves KeyCode unchanged, while
        ' False gives 0. MultiLines is therefore set only when the pressed key is Ctrl itself with
        ' the Ctrl modifier reported.
        Select Case e.Control And e.KeyCode
            Case Keys.ControlKey
                MultiLines = True
        End Select

        ' With CanMultiSelect off, the Ctrl flag is cleared again and any selection is collapsed
        ' before navigation.
        Select Case CanMultiSelect
            Case False
                MultiLines = False
                MultiSelect(False, False)
        End Select

        InTurnKeyDown(BralerioItems, e)

        XIKeyDownRelease = True
        ' KeysCentral runs after navigation, so it sees the updated selection and page.
        KeysCentral(sender, e, "", "")
    End Sub

    ''' <summary>
    ''' Up and Down step one row and cross page borders, wrapping between the first and last page
    ''' only when XI_RowCyklus is on. Left and Right change page, wrapping only with XI_PageCyklus.
    ''' A SelectedIndex of 0 or -1 means no row is selected and blocks Up and Down, as does
    ''' XI_OverrideUpDownKeys.
    ''' </summary>
    Private Sub InTurnKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        On Error Resume Next


        Select Case e.KeyCode
            Case Keys.Down
                Select Case XI_OverrideUpDownKeys
                    Case True
                        Exit Sub
                End Select
                Select Case SelectedIndex
                    Case 0
                        Exit Sub
                    Case -1
                        Exit Sub
                    Case Else
                        MultiLines = False
                        MultiSelect(False, False)

                        MultiSelectAll = True
                        ' Down from the last drawn row changes page. Example: with 10 drawn rows
                        ' and SelectedIndex 10, 11 exceeds DrawRowsCount; with SelectedIndex 4 the
                        ' selection moves to row 5 on the same page.
                        Select Case SelectedIndex + 1
                            Case Is > DrawRowsCount
                                Application.DoEvents()
                                Select Case PageCurrent
                                    Case PageCount - 1
                                        Select Case XI_RowCyklus
                                            Case True
                                                XI_PageGoFirst()
                                        End Select
                                    Case Else
                                        XI_PageGoNext()
                                End Select
                                ' On the last page with XI_RowCyklus off no page call runs,
                                ' DrawRowsCount still equals SelectedIndex, and the method returns
                                ' without moving. Otherwise the first row of the new page is
                                ' selected and XIPageShift is raised.
                                Select Case DrawRowsCount
                                    Case SelectedIndex
                                        Exit Sub
                                End Select
                                XI_RowTrack(1, False, "")
                                BookMarkPage = PageCurrent
                                BookMarkIndex = SelectedIndex
                                CommandCentral("XIPageShift", "")

                                ' Page changes arm TmFocus for 50 ms instead of the 10 ms used for
                                ' clicks.
                                TmFocus.Interval = 50
                                TmFocus.Enabled = True
                                Exit Sub
                            Case Else
                                ' RowSelected must stay within RowColl. Stepping past its count
                                ' stops here without raising XIDownArrow.
                                Select Case RowSelected + 1
                                    Case Is > RowColl.Count
                                        Exit Sub
                                End Select
                                XI_RowTrack(SelectedIndex + 1, False, "Down")
                                BookMarkPage = PageCurrent
                                BookMarkIndex = SelectedIndex
                                CommandCentral("XIDownArrow", "")
                        End Select
                End Select

            Case Keys.Up
                Select Case XI_OverrideUpDownKeys
                    Case True
                        Exit Sub
                End Select
                Select Case SelectedIndex
                    Case 0
                        Exit Sub
                    Case -1
                        Exit Sub
                    Case Else
                        MultiLines = False
                        MultiSelect(False, False)

                        MultiSelectAll = True
                        ' Up from the first row goes to the previous page and tracks its row
                        ' XI_RowsShows. From page 0 it wraps to the last page only with
                        ' XI_RowCyklus, where the track is then set to DrawRowsCount, the row
                        ' count drawn on that page.
                        Select Case SelectedIndex
                            Case 1
                                Select Case PageCurrent
                                    Case 0
                                        Select Case XI_RowCyklus
                                            Case True
                                                XI_PageGoLast()
                                                XI_RowTrack(XI_RowsShows, False, "")
                                                XI_RowTrack(DrawRowsCount, False, "")
                                            Case Else
                                                Exit Sub
                                        End Select

                                    Case Else
                                        Application.DoEvents()
                                        XI_PageGoBack()
                                        XI_RowTrack(XI_RowsShows, False, "")
                                End Select
                                BookMarkPage = PageCurrent
                                BookMarkIndex = SelectedIndex
                                CommandCentral("XIPageShift", "")

                                TmFocus.Interval = 50
                                TmFocus.Enabled = True
                                Exit Sub
                            Case Else
                                XI_RowTrack(SelectedIndex - 1, False, "Up")
                                BookMarkPage = PageCurrent
                                BookMarkIndex = SelectedIndex
                                CommandCentral("XIUpArrow", "")
                        End Select
                End Select

            Case Keys.Right
                ' With XI_PageCyklus on, Right on the last page, where PageCurrent + 1 equals
                ' PageCount (for example page 4 of 0 to 4 with 5 pages), goes to the first page.
                ' With a single page, Right and Left do nothing.
                Select Case XI_PageCyklus
                    Case True
                        Select Case PageCurrent + 1
                            Case PageCount
                                XI_PageGoFirst()
                                Exit Sub
                        End Select
                End Select
                Select Case PageCount
                    Case 1
                        Exit Sub
                End Select
                XI_PageGoNext()

            Case Keys.Left
                ' Left mirrors Right: page 0 wraps to the last page when XI_PageCyklus is on.
                Select Case XI_PageCyklus
                    Case True
                        Select Case PageCurrent
                            Case 0
                                XI_PageGoLast()
                                Exit Sub
                        End Select
                End Select
                Select Case PageCount
                    Case 1
                        Exit Sub
                End Select
                XI_PageGoBack()

            Case Else

        End Select

        ' Reached only when no branch above returned early. The caller sets the flag again in any
        ' case.
        XIKeyDownRelease = True
    End Sub

    ''' <summary>
    ''' Losing focus only hides the edit panel. XI_EditEnd is not called here, so this handler alone
    ''' does not write the edited text into the row.
    ''' </summary>
    Private Sub BralerioEdit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BralerioEdit.LostFocus
        On Error Resume Next

        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
        End Select
        Exit Sub
    End Sub

    Private Sub BralerioEdit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles BralerioEdit.MouseLeave
        On Error Resume Next

        Select Case BralerioTeck.Visible
            Case True
        End Select
    End Sub

    ''' <summary>
    ''' Opens the in-place editor on one field of the selected row. BlockHead lists columns that may
    ''' not be edited, and HeadIndex picks the one-based column; 0 reuses EditColumnIndex and the
    ''' head geometry from the previous call. RowSector 1 or 2 sets XIEditPriority, and XIUndoCreate
    ''' decides whether XI_EditEnd records an undo step.
    ''' </summary>
    Public Sub XI_RowEditText(Optional ByVal BlockHead As String = "0, 0, 0, 0, 0, 0",
                              Optional ByVal HeadIndex As Integer = 0, Optional ByVal RowSector As Integer = 0,
                              Optional ByVal XIUndoCreate As Boolean = True)
        On Error Resume Next
        ' Editing is refused for this CorylusTravel value and when no row is selected.
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        Select Case SelectedIndex
            Case "-1"
                Exit Sub
        End Select
        Select Case RowSelected
            Case "-1"
                Exit Sub
        End Select
        Dim ColumnIndex As Integer = 0


        ' Any other RowSector keeps the XIEditPriority of the last edit. True edits the field of
        ' the column itself; False edits the second band of fields, which starts after
        ' ColumnColl.Count fields.
        Select Case RowSector
            Case 1
                XIEditPriority = True
            Case 2
                XIEditPriority = False
        End Select

        ' The block test is a substring match on the text of the column number. With the default
        ' list, column 0 is blocked, and a list holding 10 would also block column 1.
        Select Case HeadIndex
            Case 0
                ColumnIndex = EditColumnIndex
                Select Case BlockHead.Contains(ColumnIndex)
                    Case True

                        Exit Sub
                End Select
            Case Else
                ' A HeadIndex above XI_HeadsCount is clamped to the last head, so 9 with 6 heads
                ' edits column 6. EditColumnIndex remembers the choice for later calls with
                ' HeadIndex 0.
                Select Case HeadIndex
                    Case Is > XI_HeadsCount
                        ColumnIndex = XI_HeadsCount
                        EditColumnIndex = XI_HeadsCount
                    Case Else
                        ColumnIndex = HeadIndex
                        EditColumnIndex = HeadIndex
                End Select
                Select Case BlockHead.Contains(ColumnIndex)
                    Case True
                        Exit Sub
                End Select

                ' XIMouseSensitive receives the unclamped HeadIndex. The edit geometry is then
                ' read from XI_XITechnic: item 0 is the selected head, item 13 the column width,
                ' and the first character of item 10 is tested below.
                XIMouseSensitive(BralerioItems, Nothing, HeadIndex)
                XI_HeadSelected = XI_XITechnic(0)
                HeadMouseMoveIndex = XI_XITechnic(0)
                HeadMouseMoveLeft = XI_DynamicZero
                ' Without dynamic resize the panel is 2 px narrower than the column, so 120 gives
                ' 118. The exception is the head numbered XIHeadsCount when its item 10 starts
                ' with "-", which gets 8 px more (128). With dynamic resize the width is
                ' XI_DynamicFlow less XI_EditMarginWidth.
                Select Case XI_DynamicResize
                    Case False
                        Select Case HeadIndex
                            Case XIHeadsCount
                                Select Case Strings.Left(XI_XITechnic(10), 1)
                                    Case "-"
                                        HeadMouseMoveWidth = Val(XI_XITechnic(13)) + 8
                                        HeadMouseFrameWidth = XI_DynamicFlow
                                    Case Else
                                        HeadMouseMoveWidth = Val(XI_XITechnic(13)) - 2
                                        HeadMouseFrameWidth = XI_DynamicFlow
                                End Select
                            Case Else
                                HeadMouseMoveWidth = Val(XI_XITechnic(13)) - 2
                                HeadMouseFrameWidth = XI_DynamicFlow
                        End Select

                    Case True
                        HeadMouseMoveWidth = XI_DynamicFlow - XI_EditMarginWidth
                        HeadMouseFrameWidth = XI_DynamicFlow
                End Select

        End Select


        ' EditRowProgress stays True while the editor is prepared and is cleared only once it is
        ' shown. The redraw removes the multi-selection and bookmark marks.
        MultiLines = False
        MultiSelect(False, False)
        BookMarkIndex = "None"
        BookMarkPage = -1
        EditRowProgress = True
        XI_Redraw(True, False)
        BralerioTeck.Visible = False
        BralerioEdit.Text = ""
        ' Fields are tab-separated and ColumnIndex is one-based, so column 2 reads field 1.
        Dim CollColumn() As String = Split(RowColl.Item(RowSelected), vbTab)
        Dim TextPreEsc As String = CollColumn(ColumnIndex - 1)
        Dim TextMoreLeft As Integer = -2
        Dim CategorLeft As Integer = 3

        ' Cells whose XIActiveCommand is 1 or 3 carry an extra glyph: XI_PlusMinus 19 shifts the
        ' panel right and TextMoreLeft 14 narrows it. Type 2 cells are not editable. For other
        ' types, XI_PlusMinus keeps the value it already had.
        Select Case XIActiveCommand(ColumnIndex, RowSelected)
            Case "1"
                XI_PlusMinus = 19
                TextMoreLeft = 14
                CategorLeft = 5
            Case "2"
                Exit Sub
            Case "3"
                XI_PlusMinus = 19
                TextMoreLeft = 14
                CategorLeft = 5
        End Select
        ' The second band holds the same columns after the first ColumnColl.Count fields. Example:
        ' with 4 columns, column 2 reads field 5.
        Select Case XIEditPriority
            Case False
                TextPreEsc = CollColumn(ColumnColl.Count + ColumnIndex - 1)
        End Select


        ' Only the text before the first -{XIG}- marker is edited, so "Apple-{XIG}-x" shows as
        ' "Apple".
        TextPreEsc = Replace(TextPreEsc, vbTab, "")
        CollColumn = Split(TextPreEsc, "-{XIG}-")
        TextPreEsc = CollColumn(0)
        BralerioEdit.Text = TextPreEsc
        ' tmVisible is the bottom of the selected row within BralerioItems. Example: XI_DrawHeight
        ' 20 and SelectedIndex 3 give 62, so the row top is 42.
        Dim tmVisible As Integer = XI_DrawHeight * SelectedIndex + 2

        ' In these draw modes a glyph cell is narrowed by 3 more pixels, which gives TextMoreLeft
        ' 17.
        Select Case XI_DrawMode
            Case "CoolCube"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "GridCube"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "PowerGrid"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CubeLine"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "GridCast"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CubeStone"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "QuotePush"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "QuoteShock"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "QuoteCube"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CaseyWaves"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CaseyReas"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CaseyGrid"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CaseyAffleck"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CaseyClassic"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
            Case "CityWaves"
                Select Case XI_PlusMinus
                    Case 19

                        TextMoreLeft = TextMoreLeft + 3
                End Select
        End Select
        ' The Area modes at a net row height of 32 shift further. With a glyph, TextMoreLeft
        ' becomes 19; without one, CategorLeft becomes 7 and TextMoreLeft 7.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 32
                Select Case XI_DrawMode
                    Case "AreaJazz"
                        Select Case XI_PlusMinus
                            Case 19
                                TextMoreLeft = TextMoreLeft + 5
                            Case Else
                                CategorLeft = CategorLeft + 4
                                TextMoreLeft = TextMoreLeft + 9
                        End Select


                    Case "AreaSoul"
                        Select Case XI_PlusMinus
                            Case 19
                                TextMoreLeft = TextMoreLeft + 5
                            Case Else
                                CategorLeft = CategorLeft + 4
                                TextMoreLeft = TextMoreLeft + 9
                        End Select

                    Case "AreaClub"
                        Select Case XI_PlusMinus
                            Case 19
                                TextMoreLeft = TextMoreLeft + 5
                            Case Else
                                CategorLeft = CategorLeft + 4
                                TextMoreLeft = TextMoreLeft + 9
                        End Select
                End Select
        End Select
        ' Example: a width of 118 with TextMoreLeft 17 gives an edit width of 101.
        Dim EditWidth As Integer = HeadMouseMoveWidth - TextMoreLeft

        ' The panel top is the top of the selected row inside BralerioItems, chosen by net row
        ' height (XI_DrawHeight less XI_OverrideRowSpacing). Example: XI_DrawHeight 20, no spacing
        ' and SelectedIndex 3 place it 42 px below BralerioItems.Top with height 17. Heights 32,
        ' 48 and 64 give a 17 or 18 px panel and 96 a fixed 18. Any other net height leaves the
        ' earlier position and size in place.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 16
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 3 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 0 - 1
            Case 20
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 3 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 2 - 1
            Case 24
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 3 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 0 + 3

            Case 32
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 15 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 2 - 1
            Case 48
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 30 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 2 - 1
            Case 64
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight)
                BralerioTeck.Height = XI_DrawHeight - 46 - XI_OverrideRowSpacing
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 2 - 1
            Case 96
                BralerioTeck.Left = HeadMouseMoveLeft + XI_PlusMinus + CategorLeft
                BralerioTeck.Top = BralerioItems.Top
                BralerioTeck.Top = BralerioTeck.Top + (tmVisible - XI_DrawHeight - XI_OverrideRowSpacing)
                BralerioTeck.Height = 18
                BralerioTeck.Width = EditWidth
                BralerioEdit.Top = 2 - 1
        End Select


        ' A second-band edit sits lower in the row: 16 px lower with a 12 px panel at net height
        ' 32, otherwise 18 px lower with a 17 px panel.
        Select Case XIEditPriority
            Case False
                Select Case XI_DrawHeight - XI_OverrideRowSpacing
                    Case 32
                        BralerioTeck.Top = BralerioTeck.Top + (16)
                        BralerioTeck.Height = 12
                        BralerioEdit.Top = 0 - 1
                    Case Else
                        BralerioTeck.Top = BralerioTeck.Top + (18)
                        BralerioTeck.Height = 17
                        BralerioEdit.Top = 0 - 1
                End Select

        End Select

        ' For a first-band edit, the editor is dropped through XI_EditEnd when the panel is taller
        ' than the net row height less 2, or when its top lies more than 10 px below tmVisible.
        ' For net heights 16 to 64 the top is BralerioItems.Top + tmVisible - XI_DrawHeight, so
        ' the second test trips once BralerioItems.Top exceeds XI_DrawHeight + 10, for example 30
        ' at height 20.
        Select Case XIEditPriority
            Case True
                Select Case Val(BralerioTeck.Height)
                    Case Is > Val(XI_DrawHeight - XI_OverrideRowSpacing) - 2
                        BralerioTeck.Visible = False
                        XIEditPriority = True
                        XI_EditEnd()
                        Exit Sub
                End Select
                Select Case Val(BralerioTeck.Top)
                    Case Is > Val(tmVisible) + 10
                        BralerioTeck.Visible = False
                        XIEditPriority = True
                        XI_EditEnd()
                        Exit Sub
                End Select
        End Select

        ' The edit text uses the row text colour raised by 10 per channel and capped at 255, so
        ' (250, 100, 0) becomes (255, 110, 10).
        XIEditColor = New Pen(Color.FromArgb(Math.Min(XI_ColorRowText.Color.R + 10, 255),
                                             Math.Min(XI_ColorRowText.Color.G + 10, 255),
                                             Math.Min(XI_ColorRowText.Color.B + 10, 255)))
        BralerioTeck.BackColor = XI_ColorRowIndex.Color
        BralerioEdit.BackColor = XI_ColorRowIndex.Color
        BralerioEdit.Left = 0
        BralerioEdit.Width = BralerioTeck.Width - 2
        BralerioEdit.Font = XIEditFont
        BralerioEdit.ForeColor = XIEditColor.Color
        BralerioEdit.Multiline = False
        BralerioEdit.TextAlign = HorizontalAlignment.Center
        BralerioEdit.SelectionLength = 0
        BralerioEdit.SelectionStart = 0
        BralerioTeck.Visible = True
        BralerioTeck.Refresh()
        BralerioEdit.Focus()
        ' XI_EditEnd depends on these EditMem values. The saved text decides whether anything
        ' changed, and the indexes name the RowColl item, field and RowOrchid item to rewrite.
        EditUndoCreate = XIUndoCreate
        EditMemCollIndex = RowSelected
        EditMemCollText = BralerioEdit.Text
        EditRowProgress = False
        ' EditMemColumnIndex is the one-based field number in the whole row, for example 6 for
        ' column 2 in the second band of a 4-column list.
        Select Case XIEditPriority
            Case False
                EditMemColumnIndex = ColumnColl.Count + ColumnIndex
            Case True
                EditMemColumnIndex = ColumnIndex
        End Select

        ' RowOrchid is addressed by the page position plus ShowFrom, so SelectedIndex 3 with
        ' ShowFrom 20 reads item 23.
        EditMemOrchidIndex = RowSelected + ShowFrom
        EditMemOrchidText = RowOrchid.Item(RowSelected + ShowFrom)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Registers WordNotAllowed with its own text as the key, and HeadIndex listing the columns
    ''' where XI_EditEnd still accepts it. A second call for the same word raises a duplicate-key
    ''' error that On Error Resume Next skips, so the first column list stays.
    ''' </summary>
    Public Sub XI_RowEditLock(ByVal WordNotAllowed As String,
                              Optional ByVal HeadIndex As String = "0, 0, 0, 0, 0, 0")
        On Error Resume Next
        Dim XIIndex As String = WordNotAllowed
        CollWordNotAllowed.Add(WordNotAllowed & vbTab & HeadIndex, XIIndex)
    End Sub

    ''' <summary>
    ''' Commits the edit opened by XI_RowEditText. Text equal to EditMemCollText skips straight to
    ''' clean-up, which clears the EditMem fields, hides and collapses the panel, and arms TmFocus
    ''' for 300 ms.
    ''' </summary>
    Private Sub XI_EditEnd()
        On Error Resume Next
        Select Case BralerioEdit.Text
            Case EditMemCollText

            Case Else
                Select Case CollWordNotAllowed.Count
                    Case 0

                    Case Else
                        ' Each entry is a word, a tab and a column list. A word found in the text
                        ' blocks the commit unless the list contains EditColumnIndex as a
                        ' substring. A blocked edit leaves here with the panel and the EditMem
                        ' fields untouched. Example: the word foo with list 2 is accepted in
                        ' column 2 and refused in column 3.
                        For Each XIwItem In CollWordNotAllowed
                            Dim XIwSplit() As String = Split(XIwItem.ToString(), vbTab)

                            Select Case XIwSplit(1).Contains(EditColumnIndex)
                                Case False
                                    Select Case BralerioEdit.Text.Contains(XIwSplit(0))
                                        Case True

                                            Exit Sub
                                    End Select
                                Case True

                            End Select

                        Next
                End Select

                ' The row is rebuilt field by field. Only the field at EditMemColumnIndex - 1 is
                ' replaced, with the edit text plus EditMemOrchidIcon, and the last field gets no
                ' trailing tab. Example: fields a, b, c with field 2 edited to X give a, X, c
                ' joined by tabs.
                Dim RowNew As String = ""


                Dim CollColumn() As String = Split(RowColl.Item(EditMemCollIndex), vbTab)
                Dim ColumnCount As Integer = 0
                For i As Integer = 0 To UBound(CollColumn)
                    ColumnCount = ColumnCount + 1
                Next
                For XIindex As Integer = 0 To UBound(CollColumn)
                    Select Case XIindex
                        Case EditMemColumnIndex - 1
                            RowNew = RowNew & BralerioEdit.Text _
                            & EditMemOrchidIcon _
                            & vbTab

                        Case ColumnCount - 1
                            RowNew = RowNew & CollColumn(XIindex)
                        Case Else
                            RowNew = RowNew & CollColumn(XIindex) _
                            & vbTab
                    End Select
                Next

                ' The undo entry pairs the row as it stands before the write with RowNew, numbered
                ' by the incremented XI_UndoCount.
                Select Case EditUndoCreate
                    Case True
                        XI_UndoCount = XI_UndoCount + 1
                        XI_UndoCreate("{URET}", XI_UndoCount, RowColl.Item(RowSelected), RowNew)
                End Select

                ' A Collection has no replace, so the item is removed and re-added before the same
                ' index. If it was the last item, the index now exceeds Count and the row is
                ' appended instead. Example: editing item 5 of 5 leaves 4 items, so Add appends it
                ' back as item 5.
                Select Case RowColl.Item(EditMemCollIndex)
                    Case RowNew
                        EditRowProgress = False
                        XI_Redraw(True, False)
                    Case Else
                        RowColl.Remove(EditMemCollIndex)
                        Select Case EditMemCollIndex
                            Case Is > RowColl.Count
                                RowColl.Add(RowNew)
                            Case Else
                                RowColl.Add(RowNew, , EditMemCollIndex)
                        End Select
                        ' RowOrchid receives the same new row at EditMemOrchidIndex, which keeps
                        ' the page rows and the full list in step.
                        RowOrchid.Remove(EditMemOrchidIndex)
                        Select Case EditMemOrchidIndex
                            Case Is > RowOrchid.Count
                                RowOrchid.Add(RowNew)
                            Case Else
                                RowOrchid.Add(RowNew, , EditMemOrchidIndex)
                        End Select
                        EditRowProgress = False
                        XI_Redraw(True, False)
                End Select

                ' XIRowEdit is raised with the column even when the rebuilt row equals the stored
                ' one.
                CommandCentral("XIRowEdit", EditColumnIndex)
        End Select

        ' Clean-up runs for unchanged and committed edits alike and resets the EditMem fields, so
        ' the next XI_RowEditText call starts fresh.
        EditRowProgress = False
        EditMemOrchidText = ""
        EditMemOrchidIcon = ""
        EditMemOrchidIndex = 0
        EditMemCollText = ""
        EditMemCollIndex = 0
        EditMemColumnIndex = 0
        XI_Redraw(False, True)
        BralerioEdit.Text = ""
        BralerioTeck.Width = 0
        BralerioTeck.Visible = False
        XI_Redraw(False, True)
        TmFocus.Interval = 300
        TmFocus.Enabled = True
    End Sub

End Class
