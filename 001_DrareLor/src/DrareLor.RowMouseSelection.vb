' Removes selected rows, handles mouse and drag-and-drop input, and tracks row selection for the
' DrareLor list drawn in BralerioItems. The selection lives in SelectedIndex and RowSelected
' (page-relative) and in MultiColl. MultiSelect turns these into BralerioMultiLines
' (page-relative), XI_MultiSelected (absolute, "-1" for a single row) and XIMultiDrops, and
' XI_RowRemove reads them to filter RowOrchid and reload the page. BookMarkPage and BookMarkIndex
' save a selection so that XI_BookMark can restore it when the same page comes back. TmFocus
' serves as a deferred focus request that many paths arm for 10 ms. Every routine uses On Error
' Resume Next, so a failing statement is skipped and the remaining ones still run.
Imports vb = Microsoft.VisualBasic
Partial Public Class DrareLor
    Inherits UserControl

    '-------------------------------------------------------------------------
    'VARIABLES
    '-------------------------------------------------------------------------

#Region "Variables"


#End Region

    ''' <summary>
    ''' XIUndoCreate turns undo recording on or off. When it is on, one new XI_UndoCount number
    ''' groups every "{URDE}" entry written by this call, so a multi-row removal forms one undo
    ''' step.
    ''' </summary>
    Public Sub XI_RowRemove(Optional ByVal XIUndoCreate As Boolean = True)
        On Error Resume Next

        Dim X As Integer
        Dim Y As Integer
        Dim Z As Integer
        Dim XCount As Integer = 0
        Dim XLine As String
        Dim XStep As Integer
        Dim Dolines() As String
        Dim MultiCheck As Boolean
        Dim XCol As Collection
        ' XStatus picks the finish: "0" leaves everything as it is, "1" means rows were removed
        ' and others remain, and "2" means the list is to be emptied.
        Dim XStatus As String = "0"

        MultiCheck = False

        X = ShowFrom + 1
        Y = ShowFrom + XI_RowsShows
        Z = RowSelected + ShowFrom
        ' RowColl holds the rows of the current page, indexed by the page-relative RowSelected.
        ' Rows are matched by text, so every RowOrchid entry equal to XLine is removed, duplicates
        ' included.
        XLine = RowColl.Item(RowSelected)
        ' Takes the unsigned BralerioItems.Top in row heights; for example, a Top of -60 with
        ' XI_DrawHeight 20 becomes "60" and then 3.
        XStep = BralerioItems.Top : XStep = vb.Replace(XStep, "-", "")
        XStep = XStep / XI_DrawHeight

        Select Case SelectedIndex
            Case -1 : Exit Sub
        End Select

        XCol = New Collection
        ' With no rows there is nothing to do. With exactly one row the whole list is cleared
        ' through status "2", without checking which row is selected.
        Select Case RowOrchid.Count
            Case 0 : Exit Sub
            Case 1 : XStatus = "2"
            Case Else
                Select Case XI_MultiSelected
                    ' "-1" is what MultiSelect stores when it last ran in single-row mode.
                    Case "-1"

                        Select Case SelectedIndex
                            Case -1 : Exit Sub
                        End Select

                        Select Case RowSelected
                            Case Is <> "-1"
                                MultiCheck = False
                                XStatus = "1"

                                Select Case XIUndoCreate
                                    Case True
                                        XI_UndoCount = XI_UndoCount + 1
                                End Select

                                XCol.Clear()
                                ' Filters RowOrchid by copying every non-matching entry into XCol
                                ' and then refilling RowOrchid from it. XCount follows the 1-based
                                ' position that Collection.Item expects.
                                For Each XItem As String In RowOrchid
                                    XCount = XCount + 1
                                    Select Case RowOrchid.Item(XCount)
                                        Case Is = XLine
                                            Select Case XIUndoCreate
                                                Case True : XI_UndoCreate("{URDE}", XI_UndoCount, XItem.ToString, "NA")
                                            End Select
                                        Case Else
                                            XCol.Add(XItem.ToString)
                                    End Select
                                Next

                                RowOrchid.Clear()
                                For Each YItem As String In XCol
                                    RowOrchid.Add(YItem.ToString)
                                Next

                        End Select

                    Case Else

                        ' The multi-row path needs BralerioMultiLines to hold at least one index;
                        ' otherwise nothing is removed.
                        Select Case BralerioMultiLines.Text
                            Case "" : Exit Sub
                            Case Else
                                MultiCheck = True
                                XStatus = "1"

                                Select Case XIUndoCreate
                                    Case True
                                        XI_UndoCount = XI_UndoCount + 1
                                End Select

                                ' XI_MultiSelected lines are absolute indices (page-relative plus
                                ' ShowFrom), so subtracting ShowFrom gives the RowColl index
                                ' again; for example, ShowFrom 40 and line "43" give RowColl(3).
                                Dolines = Split(XI_MultiSelected, vbCrLf)
                                For X = 0 To UBound(Dolines)
                                    Select Case Dolines(X)
                                        Case "" : GoTo DoNextCheck
                                        Case "-1" : GoTo DoNextCheck
                                    End Select
                                    Y = Dolines(X) - ShowFrom
                                    XLine = RowColl.Item(Y)
                                    ' Each selected line makes its own full filter pass over
                                    ' RowOrchid. Blank and "-1" lines jump to DoNextCheck, which
                                    ' refills RowOrchid from XCol as it currently stands.
                                    XCount = 0
                                    XCol.Clear()
                                    For Each ZItem As String In RowOrchid
                                        XCount = XCount + 1
                                        Select Case RowOrchid.Item(XCount)
                                            Case Is = XLine
                                                Select Case XIUndoCreate
                                                    Case True : XI_UndoCreate("{URDE}", XI_UndoCount, ZItem.ToString, "NA")
                                                End Select
                                            Case Else
                                                XCol.Add(ZItem.ToString)
                                        End Select
                                    Next
DoNextCheck:
                                    RowOrchid.Clear()
                                    For Each YItem As String In XCol
                                        RowOrchid.Add(YItem.ToString)
                                    Next
                                Next
                                ' If the multi-row removal left nothing, status "2" also clears
                                ' RowColl and resets the selection state.
                                Select Case RowOrchid.Count
                                    Case 0
                                        XStatus = "2"
                                End Select
                        End Select

                End Select

                ' Lets pending window messages run before the selection and page are rebuilt.
                Application.DoEvents()
        End Select

        Select Case XStatus
            Case "1"

                ' The new selection is the row above the removed one, but never less than 1;
                ' SelectedIndex 5 gives 4, and SelectedIndex 1 gives 0, which is clamped to 1.
                XStep = SelectedIndex - 1
                Select Case XStep
                    Case Is < 1 : XStep = 1
                End Select

                ' Both cases call GetOrchidRows, so the page rows are always reloaded from the
                ' filtered RowOrchid.
                Select Case XStep + 2
                    Case Is < SelectedIndex : GetOrchidRows()
                    Case Else : GetOrchidRows()
                End Select

                ActivateMouseDown = False
                BookMarkIndex = "None"
                BookMarkPage = -1
                MultiLines = False
                MultiSelect(False, False)

                Select Case MultiCheck
                    Case False

                        ' After a single-row removal, row 1 stays selected if it was the top row;
                        ' otherwise the selection moves to XStep.
                        Select Case SelectedIndex
                            Case 1 : SelectedIndex = 1
                            Case Else : SelectedIndex = XStep
                        End Select

                        RowSelected = SelectedIndex

                        ' When the page now draws only one row and PageCurrent is not 0, the view
                        ' steps back a page and tracks row XI_RowsShows.
                        Select Case DrawRowsCount
                            Case 1
                                Select Case PageCurrent
                                    Case Is <> 0
                                        XI_PageGoBack()
                                        XI_RowTrack(XI_RowsShows, False, "")
                                End Select
                        End Select

                    ' After a multi-row removal no row stays selected.
                    Case True
                        SelectedIndex = -1
                        RowSelected = -1
                End Select

                Select Case SelectedIndex
                    Case Is < 0
                        SelectedIndex = -1
                        RowSelected = -1
                End Select

                ' If the current page has no rows left, it moves back one page with nothing
                ' selected.
                Select Case RowColl.Count
                    Case 0
                        SelectedIndex = -1
                        RowSelected = -1
                        XI_PageGoBack()
                        XI_RowTrack(XI_RowsShows, False, "")
                End Select

                ActivateMouseDown = False
                MultiLines = False
                MultiSelect(False, False)
                ' After redrawing and recalculating pages, the bookmark records the current page
                ' and selection so that XI_DeSelect can restore them through XI_BookMark.
                XI_Redraw(True, False)
                PageCalculatore()
                GetPageInfo()
                BookMarkPage = PageCurrent
                BookMarkIndex = SelectedIndex

            Case "2"
                ' Status "2" empties both the full list and the page rows and resets all selection
                ' and bookmark state.
                RowOrchid.Clear()
                RowColl.Clear()
                ActivateMouseDown = False
                BookMarkIndex = "None"
                BookMarkPage = -1
                MultiLines = False
                MultiSelect(False, False)
                SelectedIndex = -1
                RowSelected = -1
                PageCalculatore()
                XI_Redraw(True, False)
                GetPageInfo()
        End Select

        ' Paths that reach this point request focus through TmFocus in 10 ms; the early Exit Sub
        ' paths do not.
        TmFocus.Interval = 10
        TmFocus.Enabled = True

    End Sub

    Private Sub BralerioItems_DragLeave(ByVal sender As Object, ByVal e As EventArgs) Handles BralerioItems.DragLeave
        On Error Resume Next

        ' Clearing the source name stops a later DragEnter from stamping row data onto a drag that
        ' has left and come back.
        XI_DragCheckName = ""

    End Sub

    Private Sub BralerioItems_DragOver(ByVal sender As Object, ByVal e As DragEventArgs) Handles BralerioItems.DragOver
        On Error Resume Next

        Select Case XI_RowDrop
            Case True
                ' Only row data gets an effect here, and only when XI_RowDrop is on; file drags
                ' get no effect in this handler.
                If e.Data.GetDataPresent("XIRowText") Then
                    e.Effect = DragDropEffects.Move
                End If
        End Select

        XI_DragCheckName = ""

    End Sub

    ''' <summary>
    ''' Code 0 carries one row and Code 1 carries CrLf-separated rows. For each row, only the text
    ''' before the first "-{XIG}-" goes to CommandCentral as "XIRowsDrop"; for example,
    ''' "abc-{XIG}-x" sends "abc". The list is rebuilt and redrawn once after all rows.
    ''' </summary>
    Private Sub XI_RowsDrop(ByVal Code As Integer, ByVal NewRow As String)
        On Error Resume Next

        Select Case Code
            Case 0

                Dim SendLine() As String
                SendLine = Split(NewRow, "-{XIG}-")
                CommandCentral("XIRowsDrop", SendLine(0))
                XI_RowsBuild(RowSortRows, RowHeadIndex, SortAllRows)
                PageCalculatore()
                GetPageInfo()
                XI_Redraw(True, False)

            Case 1

                Dim DoLines() As String
                Dim SendLine() As String

                DoLines = Split(NewRow, vbCrLf)

                For X As Integer = 0 To UBound(DoLines)
                    Select Case DoLines(X)
                        ' Skips blank lines, such as the one left by a trailing CrLf.
                        Case "" : Continue For
                    End Select
                    SendLine = Split(DoLines(X), "-{XIG}-")
                    CommandCentral("XIRowsDrop", SendLine(0))
                Next

                XI_RowsBuild(RowSortRows, RowHeadIndex, SortAllRows)
                PageCalculatore()
                GetPageInfo()
                XI_Redraw(True, False)
        End Select

    End Sub

    Private Sub BralerioItems_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles BralerioItems.DragDrop
        On Error Resume Next

        Select Case XI_FileDrop
        End Select

        Select Case XI_RowDrop
        End Select

        ' The row payload is split on "-{XID}-" into the source control's Name, the drop code and
        ' the row text.
        If e.Data.GetData("XIRowText", False) = True Then
            Dim NewRow As String
            Dim DoLines() As String
            NewRow = e.Data.GetData("XIRowText", False)
            DoLines = Split(NewRow, "-{XID}-")

            Select Case DoLines(0)
                ' Drops whose source Name equals this control's Name are ignored, so a list never
                ' re-adds its own rows.
                Case Is = Name
                Case Else
                    ' The code field is converted to the Integer parameter; codes other than 0 and
                    ' 1 do nothing in XI_RowsDrop.
                    XI_RowsDrop(DoLines(1), DoLines(2))
            End Select
        End If

        If e.Data.GetData(DataFormats.FileDrop) = True Then
            Dim NewFiles() As String
            NewFiles = CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim NewFile As String

            Select Case NewFiles.ToString
                Case "" : GoTo SkipFilesDrop
            End Select

            ' Each dropped path goes to CommandCentral as "XIFilesDrop" unless it is empty or
            ' already an exact entry in RowOrchid. The list is rebuilt once after the loop; no
            ' redraw is called here.
            For Each NewFile In NewFiles
                Select Case NewFile
                    Case "" : GoTo LoopNextFile
                    Case Else
                End Select

                Select Case RowOrchid.Contains(NewFile)
                    Case False
                        CommandCentral("XIFilesDrop", NewFile)
                End Select
LoopNextFile:
            Next

            XI_RowsBuild(RowSortRows, RowHeadIndex, SortAllRows)
            PageCalculatore()
            GetPageInfo()

        End If

SkipFilesDrop:
        XI_DragCheckName = ""
        ' Every drop ends by clearing the drag source name and resetting the effect.
        e.Effect = DragDropEffects.None

    End Sub

    Private Sub BralerioItems_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles BralerioItems.DragEnter
        On Error Resume Next

        Select Case XI_FileDrop
            Case True
                ' File drags show the Copy effect only when XI_FileDrop is on.
                If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                    e.Effect = DragDropEffects.Copy
                End If
        End Select

        Select Case XI_RowDrop
            Case True
                ' XI_DragCheckName is set by MouseDown and cleared by DragOver, DragLeave and
                ' DragDrop. The stamp therefore happens only on a DragEnter that comes before any
                ' of these since the last press. The value is stored under "XIRowText" without
                ' format conversion.
                Select Case XI_DragCheckName
                    Case "" : Exit Sub
                    Case Else
                        e.Data.SetData("XIRowText", False, XI_DragCheckName)
                End Select
        End Select

    End Sub

    Private Sub BralerioItems_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BralerioItems.LostFocus
        On Error Resume Next

        ' Cancels any focus request still pending on TmFocus.
        TmFocus.Enabled = False

    End Sub

    ''' <summary>
    ''' TmFocus.Enabled works as the pending-focus flag. If focus is not yet scheduled it is
    ''' scheduled in 10 ms; if it is already pending, BralerioItems is focused at once.
    ''' </summary>
    Private Sub BralerioItems_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles BralerioItems.GotFocus
        On Error Resume Next

        Select Case TmFocus.Enabled
            Case False
                TmFocus.Interval = 10
                TmFocus.Enabled = True
            Case True : BralerioItems.Focus()
        End Select

    End Sub

    Private Sub BralerioItems_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseMove
        On Error Resume Next

        ' Moving over the items while HeadMouseMove is set makes TmSensitive run "HeadsMouseLeave"
        ' after 100 ms.
        Select Case HeadMouseMove
            Case True
                SensitiveCode = "HeadsMouseLeave"
                TmSensitive.Interval = 100
                TmSensitive.Enabled = True
        End Select

        ' MouseRelease gates the handler: a call that finds it False returns at once. The flag is
        ' cleared while the body runs and set again at the end.
        Select Case MouseRelease
            Case False : Exit Sub
            Case True : MouseRelease = False
        End Select

        Dim XY As Integer
        Dim XF As Integer
        Dim XC As Integer
        Dim XZ As Integer
        Dim XI As Integer

        ' Finds the hovered row by centring on row height; with XI_DrawHeight 20 and e.Y 35, XY is
        ' 25 and XF rounds 1.25 to 1.
        XY = (e.Y - (XI_DrawHeight / 2) - 0)
        XF = Math.Round(XY / XI_DrawHeight)
        Select Case XF
            Case Is <> MouseMoveIndex
                XI_MouseMove = XF
                MouseMoveIndex = XF
        End Select

        Select Case CanMultiSelect
            Case True

                ActivateCurX = e.X
                ActivateCurY = e.Y

                ' ActivateBcIndex uses plain rounding without the half-row shift; e.Y 35 gives
                ' 1.75, which rounds to 2. It is compared with ActivateAcIndex, which MouseDown
                ' computes the same way.
                ActivateBcIndex = Math.Round(ActivateCurY / XI_DrawHeight)

                ' Drag-selection runs only when MouseDown armed it by a press near a side edge,
                ' the left button is held, and the hovered row is within both XI_RowsShows and the
                ' drawn rows.
                Select Case ActivateMouseDown
                    Case True

                        Select Case e.Button
                            Case MouseButtons.Left

                                Select Case XI_MouseMove
                                    Case Is <= XI_RowsShows
                                        Select Case XI_MouseMove
                                            Case Is <= DrawRowsCount - 1
                                                BralerioItems.Invalidate()
                                                MultiLines = True
                                                XC = 0
                                                XZ = 0

                                                ' Orders the range between the anchor and the
                                                ' current row; anchor 3 and current 6 select rows 3
                                                ' to 6, while anchor 6 and current 3 select rows 4
                                                ' to 6.
                                                Select Case ActivateBcIndex
                                                    Case Is < ActivateAcIndex
                                                        XC = ActivateBcIndex + 1
                                                        XZ = ActivateAcIndex
                                                    Case Else
                                                        XC = ActivateAcIndex
                                                        XZ = ActivateBcIndex
                                                End Select

                                                ' After the Clear, the Contains check is always
                                                ' False, so each move rebuilds the selection from
                                                ' scratch.
                                                MultiColl.Clear()
                                                BralerioMultiLines.Text = ""

                                                Select Case MultiColl.Contains(XF + 1)
                                                    Case False
                                                        For XI = XC To XZ
                                                            SelectedIndex = XI
                                                            SelectedIndex = XI
                                                            BookMarkPage = -1
                                                            BookMarkIndex = "None"
                                                            ' With OverrideKey True, MultiSelect only adds rows
                                                            ' and never toggles one off during a drag.
                                                            MultiSelect(True, True)
                                                        Next
                                                End Select

                                                BralerioItems.Invalidate()
                                        End Select
                                End Select

                        End Select

                End Select

        End Select

        MouseRelease = True

    End Sub

    Private Sub BralerioItems_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseDown
        On Error Resume Next

        ' Marks this control as the drag source; DragEnter and DragDrop compare against this name.
        XI_DragCheckName = Name

        ActivateBcIndex = 0
        ActivateAcIndex = 0

        ActivateStartX = e.X
        ActivateStartY = e.Y
        ActivateCurX = e.X
        ActivateCurY = e.Y

        ' The anchor row for drag-selection uses the same rounding as ActivateBcIndex in
        ' MouseMove.
        ActivateAcIndex = Math.Round(ActivateStartY / XI_DrawHeight)

        ActivateMouseDown = False

        ' A press within 9 px of either side edge arms drag-selection and skips click handling;
        ' with Width 200 that is x below 9 or above 191.
        Select Case e.X
            Case Is < 9 : ActivateMouseDown = True
            Case Is > Width - 9 : ActivateMouseDown = True
            Case Else
                BralerioMouseDown(sender, e)
        End Select

        ' Runs for every press, edge presses included, so a left press at x 8 can both arm
        ' drag-selection and hit the check area.
        CheckLocation(sender, e)

    End Sub

    ''' <summary>
    ''' Toggles a row's check through XI_RowCheckShift when a left press lands inside the check
    ''' area: x from 8 to 19 and a vertical band inside the hovered row.
    ''' </summary>
    Private Sub CheckLocation(ByVal Obj As Object, ByVal e As MouseEventArgs)
        On Error Resume Next

        Select Case e.Button
            Case MouseButtons.Left
            Case Else : Exit Sub
        End Select

        Select Case e.X
            Case Is < 8 : Exit Sub
            Case Is > 19 : Exit Sub
        End Select

        Dim XI_IndexY As Integer

        ' XI_IndexY is the top of the hovered row; for example, XI_MouseMove 2 and XI_DrawHeight
        ' 20 give 40.
        XI_IndexY = XI_MouseMove * XI_DrawHeight

        ' The band depends on the row height without XI_OverrideRowSpacing. With height 20 and
        ' spacing 0, a row whose top is at 40 reacts to e.Y from 44 to 56. Heights not listed
        ' never toggle a check.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 16
                Select Case e.Y
                    Case (XI_IndexY + 4) To (XI_IndexY + 14)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 20
                Select Case e.Y
                    Case (XI_IndexY + 4) To (XI_IndexY + 16)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 24
                Select Case e.Y
                    Case (XI_IndexY + 7) To (XI_IndexY + 19)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 32
                Select Case e.Y
                    Case (XI_IndexY + 11) To (XI_IndexY + 22)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 48
                Select Case e.Y
                    Case (XI_IndexY + 11) To (XI_IndexY + 22)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 64
                Select Case e.Y
                    Case (XI_IndexY + 11) To (XI_IndexY + 22)
                        XI_RowCheckShift(0, False, False)
                End Select
            Case 96
                Select Case e.Y
                    Case (XI_IndexY + 11) To (XI_IndexY + 22)
                        XI_RowCheckShift(0, False, False)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Closes BralerioTeck before the click is handled, redrawing before and after.
    ''' </summary>
    Private Sub BralerioMouseDown(ByVal Obj As Object, ByVal e As MouseEventArgs)
        On Error Resume Next

        Select Case BralerioTeck.Visible
            Case True
                XI_Redraw(False, True)
                BralerioTeck.Visible = False
                XI_Redraw(False, True)
        End Select

        ' While TmFocus is enabled the press stops here and is not passed to RowMouseClick.
        ' Otherwise the timer is armed for 300 ms before the click is handled, so further presses
        ' are dropped while it stays enabled.
        XI_EditLocation(e)

        Select Case TmFocus.Enabled
            Case True : Exit Sub
        End Select

        TmFocus.Interval = 300
        TmFocus.Enabled = True

        RowMouseClick(Obj, e)

    End Sub

    Private Sub BralerioItems_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseUp
        On Error Resume Next

        ' Ending a drag-selection makes TmSensitive run "ItemsMouseMove" after 30 ms; presses that
        ' did not arm drag-selection skip this.
        Select Case ActivateMouseDown
            Case True

                ActivateMouseDown = False
                SensitiveCode = "ItemsMouseMove"
                TmSensitive.Interval = 30
                TmSensitive.Enabled = True
        End Select

        Select Case BralerioTeck.Visible
            Case True : Exit Sub
        End Select

        Select Case SelectedIndex
            Case -1
            Case Else
        End Select

    End Sub

    Private Sub BralerioItems_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseDoubleClick
        On Error Resume Next

        Select Case BralerioTeck.Visible
            Case True : Exit Sub
        End Select

        Select Case SelectedIndex
            Case -1
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' BookMarkPage -1 means there is no bookmark. The stored page is one less than the value
    ''' passed to XI_PageGoTo.
    ''' </summary>
    Public Sub XI_GoToBookMark()
        On Error Resume Next

        Select Case BookMarkPage
            Case -1 : Exit Sub
        End Select

        XI_PageGoTo(BookMarkPage + 1)

    End Sub

    ''' <summary>
    ''' Saves or restores the bookmarked selection. BookMarkIndex is "None", a single index, or
    ''' CrLf-separated page-relative indices taken from BralerioMultiLines.
    ''' </summary>
    Private Sub XI_BookMark(ByVal CurrentPage As Integer)
        On Error Resume Next

        Dim X As Integer
        Dim MultiCheck As Integer = 0
        Dim MultiLine() As String

        ' With no bookmark, the current selection text is saved and BookMarkPage becomes
        ' CurrentPage - 1. A call with PageCurrent + 1 therefore stores PageCurrent without
        ' restoring anything.
        Select Case BookMarkIndex
            Case Is = "None"
                BookMarkIndex = BralerioMultiLines.Text
                BookMarkPage = CurrentPage - 1
                XI_PageMemory = BookMarkPage
        End Select

        ' A bookmark is restored only when CurrentPage equals BookMarkPage. Each listed index is
        ' reselected additively and tracked.
        Select Case CurrentPage
            Case BookMarkPage
                BookMarkCurrent = True
                XI_MultiSelected = ""

                MultiLine = Split(BookMarkIndex, vbCrLf)
                For X = 0 To UBound(MultiLine)
                    Select Case MultiLine(X)
                        Case "" : Continue For
                        Case "-1" : Continue For
                        Case Else
                            MultiCheck = MultiCheck + 1
                            MultiLines = True
                            SelectedIndex = MultiLine(X)
                            MultiSelect(True, True)
                            RowSelected = MultiLine(X)
                            XI_RowTrack(SelectedIndex, True, "")
                    End Select
                Next

                ' If exactly one index was found, the selection falls back to a single row instead
                ' of a one-row multi-selection.
                Select Case MultiCheck
                    Case Is = 1
                        MultiLines = False
                        MultiSelect(False, False)
                        SelectedIndex = BookMarkIndex
                        RowSelected = SelectedIndex
                        XI_RowTrack(SelectedIndex, True, "")
                End Select

            ' BookMarkCurrent tells XI_DeSelect whether a selection was restored.
            Case Else : BookMarkCurrent = False

        End Select

    End Sub

    ''' <summary>
    ''' Tries to restore the bookmark first and changes the selection only when none applies to
    ''' PageCurrent. DeSelect True clears every selection store, and False selects row 1.
    ''' </summary>
    Private Sub XI_DeSelect(ByVal DeSelect As Boolean)
        On Error Resume Next

        XI_BookMark(PageCurrent)
        Select Case BookMarkCurrent
            Case True
            Case Else

                Select Case DeSelect

                    Case True
                        MultiLines = False
                        MultiSelect(False, False)
                        SelectedIndex = -1
                        RowSelected = -1
                        XI_MultiSelected = "-1"
                        BralerioMultiLines.Text = ""
                        MultiColl.Clear()

                    Case Else
                        SelectedIndex = 1
                        RowSelected = SelectedIndex
                End Select

        End Select

        XI_Redraw(True, False)
        GetPageInfo()
        TmFocus.Interval = 10
        TmFocus.Enabled = True

    End Sub

    ''' <summary>
    ''' Each call flips MultiSelectAll: a False value clears the selection, and a True value selects
    ''' every drawn row and bookmarks it. Nothing happens when CanMultiSelect is off.
    ''' </summary>
    Public Sub XI_RowSelectAll()
        On Error Resume Next

        Select Case CanMultiSelect
            Case False : Exit Sub
        End Select

        Select Case MultiSelectAll

            Case False
                MultiLines = False
                MultiSelect(False, False)
                SelectedIndex = -1
                RowSelected = -1
                BookMarkIndex = "None"
                BookMarkPage = -1
                MultiSelectAll = True

            Case True

                Dim X As Integer
                MultiLines = True

                ' Only rows up to DrawRowsCount are selected; with XI_RowsShows 20 and
                ' DrawRowsCount 7, rows 1 to 7 are selected.
                For X = 1 To XI_RowsShows
                    Select Case X
                        Case Is < DrawRowsCount + 1
                            SelectedIndex = X
                            MultiSelect(True, True)
                    End Select
                Next

                BookMarkIndex = "None"
                BookMarkPage = -1
                ' Passing PageCurrent + 1 stores BookMarkPage as PageCurrent, so a later
                ' XI_DeSelect on this page restores the full selection.
                XI_BookMark(PageCurrent + 1)
                MultiSelectAll = False

        End Select

        XI_Redraw(True, False)
        GetPageInfo()
        TmFocus.Interval = 10
        TmFocus.Enabled = True

    End Sub

    ''' <summary>
    ''' MulSelect False makes SelectedIndex the only selection. MulSelect True adds it to MultiColl,
    ''' or toggles it when OverrideKey is False, and then rebuilds the three selection strings from
    ''' MultiColl.
    ''' </summary>
    Private Sub MultiSelect(ByVal MulSelect As Boolean, ByVal OverrideKey As Boolean)
        On Error Resume Next

        Dim XString As String
        Dim N As String
        Dim I As Integer

        Select Case XI_MultiSelect
            Case False
                MultiLines = False
        End Select

        ' The index as text is the MultiColl key, so an index appears at most once.
        XString = SelectedIndex
        Select Case MulSelect
            Case False
                BralerioMultiLines.Text = ""
                BralerioMultiLines.Text = SelectedIndex & vbCrLf
                MultiColl.Clear()
                MultiColl.Add(SelectedIndex, XString)
                ' "-1" marks single-row mode, which XI_RowRemove checks.
                XI_MultiSelected = "-1"
                MultiLines = False

            Case True

                Select Case OverrideKey
                    Case False
                        Select Case MultiColl.Contains(SelectedIndex)
                            Case False
                                MultiColl.Add(SelectedIndex, XString)
                            Case True
                                ' Toggling off the clicked row also clears RowSelected.
                                MultiColl.Remove(XString)
                                RowSelected = "-1"
                        End Select

                    Case True
                        Select Case MultiColl.Contains(SelectedIndex)
                            Case False : MultiColl.Add(SelectedIndex, XString)
                            Case True
                        End Select
                End Select

                BralerioMultiLines.Text = ""
                XI_MultiSelected = ""
                XIMultiDrops = ""

                For Each N In MultiColl

                    Select Case N.ToString
                        Case "" : Continue For
                        Case Else

                            I = N.ToString

                            ' BralerioMultiLines keeps page-relative indices, one per line, in
                            ' MultiColl order.
                            BralerioMultiLines.Text = BralerioMultiLines.Text & _
                                N.ToString & vbCrLf

                            ' The + adds ShowFrom numerically to turn the page index into an
                            ' absolute one; N "3" with ShowFrom 40 gives "43".
                            XI_MultiSelected = XI_MultiSelected & _
                            N.ToString + ShowFrom & vbCrLf

                            ' XIMultiDrops collects the page row texts of the selection, each
                            ' preceded by CrLf.
                            XIMultiDrops = XIMultiDrops & vbCrLf & _
                            RowColl(I)

                    End Select

                Next

                Select Case XI_MultiSelected
                    ' An empty result returns to single-row mode and clears the drop text.
                    Case "" : XI_MultiSelected = "-1" : XIMultiDrops = ""
                End Select

        End Select

        TmFocus.Interval = 10
        TmFocus.Enabled = True

    End Sub

    Private Sub BralerioItems_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseClick

        On Error Resume Next

    End Sub

    Private Sub BralerioItems_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles BralerioItems.MouseLeave
        On Error Resume Next
        DoubleClickCount = 1
        XIEditPriority = True
    End Sub

End Class
