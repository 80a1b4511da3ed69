' Implements row check boxes, row selection, row text lookup and a step-numbered undo log for a
' list control that stores each row as one string of fields joined by "-{XIG}-". RowOrchid holds
' every row as a 1-based Collection and RowColl holds the rows of the shown page. A check-box
' change rewrites field 4 in both lists, redraws, and then restarts the TmSensitive timer with
' SensitiveCode "XISetCheckBox" so the timer handles the rest. XI_RowSelect turns an overall row
' number into a page and an in-page position using XI_RowsShows, and opens that page before
' tracking the row. XI_RowUndo replays and drops every log entry tagged with the current
' XI_UndoCount, decrements that count and rebuilds the rows. The paint and resize handlers draw a
' placeholder when there are no heads and schedule delayed layout work through the same timer.
Partial Public Class DrareLor
    Inherits UserControl


    ''' <summary>
    ''' Does work only when XI_GhostPreview is True. It hides the three child parts, applies themes
    ''' and style, builds one head and a fixed list of placeholder rows, and then shows the parts
    ''' again, so the clear and create steps all run while nothing is visible.
    ''' </summary>
    Private Sub XI_Build(Optional ByVal XIStyle As String = "CoolCube", Optional ByVal XIHeight As Integer = 20, Optional ByVal XIThemes As Integer = 2)
        '(V96.8.31)(+)
        On Error Resume Next
        ' The False branch is empty, so outside preview mode the call changes nothing.
        Select Case XI_GhostPreview
            Case True
                'Diable Visual
                BralerioItems.Visible = False
                BralerioHeads.Visible = False
                BralerioControl.Visible = False
                'Create XIThmes
                XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, False, False, Nothing, XIThemes, False, True, True, True, False, False, False, False, 0, 0, 0, 0, Nothing)
                'Set Style
                XI_SystemBasic(XIStyle, XIHeight, 50, False, True, False, False, False, False, False, False, False, False, False, False, True, True, False, False, 0)
                'Create Head
                XI_HeadsClear(False)
                ' The single head gets width 100, and its caption is the build string and the info
                ' string separated by a space.
                XI_HeadsCreate(0, 100, "" & XI_VersionBuild & " " & XI_VersionInfo, "Arial", 8.25, FontStyle.Bold, 8.25, 1, 0, 0, 0, "FileName")
                XI_HeadsBuild(False)
                'Create Rows
                XI_RowsClear(False)
                XI_RowsCreate("", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("# This is only a Preview. Not your finale layout #", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("To do Next:", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("1: Setup Themes and Style Mode...", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("2: Create some Heads and Row(s)", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("", "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("" & XI_VersionNord & "", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                XI_RowsCreate("( " & XI_VersionTech & " )", "", "-, -, -", FontStyle.Regular, 2, 0, "FileName", 0, "FileName", 0, "{XITextStyle}", 0, "", True)
                ' The rows are built once, after every create call, with no sort order.
                XI_RowsBuild(SortOrder.None, 1, True)
                'Enable Visual
                BralerioItems.Visible = True
                BralerioHeads.Visible = True
                BralerioControl.Visible = True
                ' The head and flag checks run only after the parts are visible again.
                CheckHeadsControl()
                CheckFlagControls()
            Case False
        End Select
    End Sub


    ''' <summary>
    ''' Draws only when XI_HeadsCount is 0: a one-pixel border, the icon if the resource is present,
    ''' and usage text. Once any head exists, this handler draws nothing.
    ''' </summary>
    Private Sub DrareLor_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        '(V96.7.26)(+)
        On Error Resume Next
        Dim ResourcePrev As String
        Dim XIPenBasic As Pen
        Select Case XI_HeadsCount
            Case 0
                XIPenBasic = New Pen(Color.FromArgb(90, 95, 120), 1)
                ' The resource's string form is tested for empty before the icon is drawn at (5,
                ' 5).
                ResourcePrev = My.Resources.ResourceManager.GetObject("XIG48x48").ToString
                Select Case ResourcePrev
                    Case ""
                    Case Else
                        e.Graphics.DrawIcon(CType(My.Resources.ResourceManager.GetObject("XIG48x48"), Icon), 5, 5)
                End Select
                ' Width - 1 and Height - 1 keep the one-pixel border inside the control's bounds.
                e.Graphics.DrawRectangle(XIPenBasic, 0, 0, sender.Width - 1, sender.Height - 1)
                ' The pen is disposed right after its only use.
                XIPenBasic.Dispose()
                ' The text box starts 10 px in and is 20 px narrower and shorter than the control.
                ' It uses the shared CoreFont, CoreFontColor and CoreTextAlignment values.
                TextRenderer.DrawText(e.Graphics, vbCrLf & "               DrareLor - BeldaNix Software Solutions..." & vbCrLf & vbCrLf & "               Ver: " & XI_VersionUpdate & vbCrLf & vbCrLf & vbCrLf & "Instruction for Manuel Use:" & vbCrLf & vbCrLf & "1: Setup BeldaNix Color Themes with (.XI_ThemesBasic)" & vbCrLf & "2: Setup BeldaNix Style with (.XI_SystemBasic)" & vbCrLf & "3: Make some Heads with (.XI_HeadsClear .XI_HeadsCreate .XI_HeadsBuild)" & vbCrLf & "4: Make some Rows with (.XI_RowsClear .XI_RowsCreate .XI_RowsBuild)" & vbCrLf & vbCrLf & "Type: " & XI_VersionType & vbCrLf & "License Code: " & XI_VersionCode & vbCrLf & vbCrLf & "We hope you will enjoy this release from BeldaNix..." & vbCrLf & vbCrLf & "www.listview-vendor.example" & vbCrLf & "info@listview-vendor.example" & vbCrLf & "" & XI_VersionTech & "." & vbCrLf & vbCrLf & "" & XI_VersionNord & "", CoreFont, New Rectangle(10, 1, (Me.Width - 20), (Me.Height - 20)), CoreFontColor.Color, CoreTextAlignment)
        End Select
        '-----------------------------------------------------------------------------------------------------
    End Sub


    ''' <summary>
    ''' On every resize the control hides BralerioTeck, rechecks heads and flags, and redraws at
    ''' once. It then arms one delayed "MainResize" pass through TmSensitive.
    ''' </summary>
    Private Sub BeldaNixSoft_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '(V96.10.12)(V96.9.8)(+)
        On Error Resume Next
        '-----------------------------------------------------------------------------------------------------
        'Resize Sensitive Control
        '-----------------------------------------------------------------------------------------------------
        If BralerioTeck.Visible = True Then BralerioTeck.Visible = False
        CheckHeadsControl()
        CheckFlagControls()
        XI_Redraw(False, True)
        '-----------------------------------------------------------------------------------------------------
        'Sensitive TimeForm
        '-----------------------------------------------------------------------------------------------------
        Select Case TmSensitive.Enabled
            ' The timer is armed only when it is not already running, so a burst of resize events
            ' schedules a single follow-up pass.
            Case False
                Select Case Me.ParentForm.WindowState
                    ' The delay is 2000 ms while the parent form is minimized and 1000 ms in any
                    ' other window state.
                    Case FormWindowState.Minimized
                        SensitiveCode = "MainResize"
                        TmSensitive.Interval = 2000
                        TmSensitive.Enabled = True
                    Case Else
                        SensitiveCode = "MainResize"
                        TmSensitive.Interval = 1000
                        TmSensitive.Enabled = True
                End Select
        End Select
    End Sub


    Private Sub bnText_Click(sender As Object, e As EventArgs) Handles bnText.Click
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' An Index of 0 toggles the selected row. A nonzero Index forces row Index of all rows to the
    ''' state given by Checked.
    ''' </summary>
    Public Sub XI_RowCheckSet(Optional ByVal Index As Integer = 0, Optional ByVal Checked As Boolean = False, Optional ByVal TrackRow As Boolean = False)
        '(V96.8.31)(+)
        On Error Resume Next
        Select Case Index
            Case 0
                ' XI_RowCheckShift accepts its Index 0 path only when XI_MouseMove equals
                ' SelectedIndex - 1, so this assignment makes that guard pass.
                XI_MouseMove = SelectedIndex - 1
                XI_RowCheckShift(0, False, False)
            Case Else
                ' Both branches pass the same Checked value through unchanged.
                Select Case Checked
                    Case False
                        XI_RowCheckShift(Index, False, TrackRow)
                    Case True
                        XI_RowCheckShift(Index, True, TrackRow)
                End Select
        End Select
    End Sub


    ''' <summary>
    ''' In the Index 0 path, the row is read from the page list RowColl at RowSelected. In any other
    ''' path it is read from the full list RowOrchid at Index. The rebuilt string then replaces the
    ''' matching entry in both lists.
    ''' </summary>
    Private Sub XI_RowCheckShift(Optional ByVal Index As Integer = 0, Optional ByVal Checked As Boolean = False, Optional ByVal TrackRow As Boolean = False)
        '(V96.8.31)(+)
        On Error Resume Next
        Dim RowItem, Spilted(), SetItem As String
        Dim CheckBox As Object
        Dim RowIndex, xCheck As Integer
        xCheck = 0
        ' CheckBox starts as the "{NRCB}" string and becomes the number 1 or 2 only when field 4
        ' holds "1" or "2".
        CheckBox = "{NRCB}"
        RowIndex = 0
        RowItem = ""
        Select Case Index
            Case 0
                Select Case SelectedIndex
                    Case -1
                        Exit Sub
                End Select
                ' Any other XI_MouseMove value leaves the row untouched.
                Select Case XI_MouseMove
                    Case SelectedIndex - 1
                        RowIndex = RowSelected
                        RowItem = RowColl(RowIndex)
                        Spilted = Split(RowColl(RowIndex), "-{XIG}-")
                    Case Else
                        Exit Sub
                End Select
            Case Else
                Select Case Index
                    ' An Index above the number of rows stops the call here.
                    Case > RowOrchid.Count
                        Exit Sub
                End Select
                RowIndex = Index
                RowItem = RowOrchid(Index)
                Spilted = Split(RowOrchid(Index), "-{XIG}-")
        End Select
        ' Field 4 holds the check state. Rows marked "{NRCB}" have no box and are left alone; "1"
        ' toggles to 2 and "2" toggles to 1. For example, Index 0 on a row whose field 4 is "1"
        ' gives 2.
        Select Case Spilted(4)
            Case "{NRCB}"
                Exit Sub
            Case "1"
                CheckBox = 2
            Case "2"
                CheckBox = 1
        End Select
        ' An explicit Index overrides the toggle, so Checked True always stores 2 and Checked
        ' False always stores 1, whatever the old value was.
        Select Case Index
            Case 0
            Case Else
                If Checked = False Then
                    CheckBox = 1
                ElseIf Checked = True Then
                    CheckBox = 2
                Else
                End If
        End Select
        ' Rebuilds the 13-field row string with only field 4 replaced.
        SetItem = Spilted(0) & "-{XIG}-" & Spilted(1) & "-{XIG}-" & Spilted(2) & "-{XIG}-" & Spilted(3) & "-{XIG}-" & CheckBox & "-{XIG}-" & Spilted(5) & "-{XIG}-" & Spilted(6) & "-{XIG}-" & Spilted(7) & "-{XIG}-" & Spilted(8) & "-{XIG}-" & Spilted(9) & "-{XIG}-" & Spilted(10) & "-{XIG}-" & Spilted(11) & "-{XIG}-" & Spilted(12)
        Select Case RowItem.Contains("{NRCB}")
            Case False
                ' Finds the first row in RowOrchid with identical text by its 1-based position,
                ' removes it and inserts SetItem at the same place. If the match was the last row,
                ' the position is now past the end, so the item is appended instead. For example,
                ' with 5 rows and a match at 5, the count drops to 4, and since 5 > 4 the item is
                ' appended.
                For Each RowFind As String In RowOrchid
                    xCheck = xCheck + 1
                    Select Case RowFind
                        Case RowItem
                            RowOrchid.Remove(xCheck)
                            If xCheck > RowOrchid.Count Then
                                RowOrchid.Add(SetItem)
                            Else
                                RowOrchid.Add(SetItem, , xCheck)
                            End If
                            Exit For
                    End Select
                Next RowFind
                ' As above, the page's last row is appended instead. This is decided before the
                ' removal, so an Index past the page's rows is left to fail as before.
                Select Case RowIndex
                    Case RowColl.Count
                        RowColl.Remove(RowIndex)
                        RowColl.Add(SetItem)
                    Case Else
                        RowColl.Remove(RowIndex)
                        RowColl.Add(SetItem, , RowIndex)
                End Select
                ' The redraw runs only when the row was actually rewritten.
                XI_Redraw(False, True)
        End Select
        ' Both cases store the new state in XI_CheckBoxCode and restart TmSensitive at 10 ms.
        ' Disabling the timer first restarts its countdown, so the handler runs shortly after this
        ' call returns.
        Select Case CheckBox
            Case 1
                XI_CheckBoxCode = 1
                SensitiveCode = "XISetCheckBox"
                TmSensitive.Enabled = False
                TmSensitive.Interval = 10
                TmSensitive.Enabled = True
            Case 2
                XI_CheckBoxCode = 2
                SensitiveCode = "XISetCheckBox"
                TmSensitive.Enabled = False
                TmSensitive.Interval = 10
                TmSensitive.Enabled = True
        End Select
        ' For the Index 0 path, RowIndex is RowSelected rather than a position in the full list.
        Select Case TrackRow
            Case True
                XI_RowSelect(RowIndex, True)
        End Select

    End Sub


    ''' <summary>
    ''' Clears the bookmark and multi-selection, finds the page and in-page position of row Index,
    ''' opens that page if needed, selects and tracks the row, redraws, and raises "XILeftClick". An
    ''' Index of 0 or an Index above the row count becomes -1, the search is skipped, and xPage,
    ''' temp and xIndex all stay 0.
    ''' </summary>
    Public Function XI_RowSelect(Optional ByVal Index As Integer = 0, Optional ByVal TrackRow As Boolean = True)
        '(V96.10.3)(+)
        On Error Resume Next
        Dim xIndex, xPage, temp As Integer
        Dim RowXInvite As String
        xIndex = 0
        temp = 0
        xPage = 0
        BookMarkPage = -1
        BookMarkIndex = "None"
        MultiLines = False
        MultiSelect(False, False)
        Select Case Index
            Case 0
                Index = -1
            Case Else
                '-----------------------------------------------------------------------------------------------------
                'RowSelect Index
                '-----------------------------------------------------------------------------------------------------
                Select Case Index
                    Case > RowOrchid.Count
                        Index = -1
                    Case Else
                        ' With TrackRow False, the call only records XI_RowSelected at ProcesSkip
                        ' and leaves the page and selection as they are.
                        Select Case TrackRow
                            Case False
                                GoTo ProcesSkip
                            Case True
                            Case Else
                                Exit Function
                        End Select
                        ' temp counts the position within a page and resets each time xIndex
                        ' reaches a multiple of XI_RowsShows, which also advances xPage. For
                        ' example, with XI_RowsShows 10 and Index 23, the counter resets at rows
                        ' 10 and 20, so the loop exits with xPage 2 and temp 3. With Index 20, the
                        ' loop exits before the reset, giving xPage 1 and temp 10, the last row of
                        ' the second page.
                        For Each RowXInvite In RowOrchid
                            xIndex = xIndex + 1
                            temp = temp + 1
                            Select Case xIndex
                                Case Index
                                    Exit For
                            End Select
                            Select Case (xIndex Mod XI_RowsShows)
                                Case 0
                                    temp = 0
                                    xPage = xPage + 1
                            End Select
                        Next
                End Select
                '-----------------------------------------------------------------------------------------------------
        End Select
        Select Case PageCurrent
            Case xPage
            Case Else
                ' XI_PageGoTo receives the 1-based page number xPage + 1.
                XI_PageGoTo(xPage + 1)
        End Select
        ' SelectedIndex is the position within the page, while XI_RowSelected is the position in
        ' all rows.
        SelectedIndex = temp
        XI_RowSelected = xIndex
        XI_RowTrack(SelectedIndex, True, "")
        ' The bookmark is taken after any page change, so it records the page now shown.
        BookMarkPage = PageCurrent
        BookMarkIndex = SelectedIndex
        XI_Redraw(False, True)
        GetPageInfo()
        CommandCentral("XILeftClick", "")
        ' TmFocus fires once after 10 ms on both exit paths.
        TmFocus.Interval = 10
        TmFocus.Enabled = True
        Exit Function
ProcesSkip:
        XI_RowSelected = Index
        TmFocus.Interval = 10
        TmFocus.Enabled = True
    End Function


    ''' <summary>
    ''' Returns "NA" for a negative Index or one above the row count. Rows whose field 4 is "{NRCB}"
    ''' or "1" exit with no value assigned. Only rows with "2" return their text from field 0, or
    ''' the whole stored string when WithXIStructure is True.
    ''' </summary>
    Public Function XI_RowCheckGet(ByVal Index As Integer, Optional ByVal WithXIStructure As Boolean = False)
        '(V96.8.31)(+)
        On Error Resume Next
        Dim Spilted(), ReturnXiData As String
        Select Case Index
            Case < 0
                XI_RowCheckGet = "NA"
                Exit Function
            Case Is > RowOrchid.Count
                XI_RowCheckGet = "NA"
                Exit Function
        End Select
        Spilted = Split(RowOrchid(Index), "-{XIG}-")
        ReturnXiData = Spilted(0)
        Select Case Spilted(4)
            Case "{NRCB}"
                Exit Function
            Case "1"
                Exit Function
            Case "2"
        End Select
        Select Case WithXIStructure
            Case True
                ReturnXiData = RowOrchid(Index)
        End Select
        XI_RowCheckGet = ReturnXiData
    End Function


    ''' <summary>
    ''' Uses the same bounds rule as XI_RowCheckGet but does not look at the check field. It returns
    ''' field 0, or the full stored string when WithXIStructure is True.
    ''' </summary>
    Public Function XI_RowTextGet(ByVal Index As Integer, Optional ByVal WithXIStructure As Boolean = False)
        '(V96.8.31)(+)
        On Error Resume Next
        Dim Spilted(), ReturnXiData As String
        Select Case Index
            Case < 0
                XI_RowTextGet = "NA"
                Exit Function
            Case Is > RowOrchid.Count
                XI_RowTextGet = "NA"
                Exit Function
        End Select
        Spilted = Split(RowOrchid(Index), "-{XIG}-")
        ReturnXiData = Spilted(0)
        Select Case WithXIStructure
            Case True
                ReturnXiData = RowOrchid(Index)
        End Select
        XI_RowTextGet = ReturnXiData
    End Function

#Region "XI-Undo"


    ''' <summary>
    ''' Log entries hold a code, a step number, the original row and the modified row, joined by
    ''' "-{XIU}-". Nothing is logged while XI_UndoCount is 0.
    ''' </summary>
    Private Sub XI_UndoCreate(ByVal XICode As String, ByVal UndoCount As String, ByVal XIOriginalRow As String, ByVal XIModifiedRow As String)
        On Error Resume Next
        Select Case UndoColl.Count
            Case 0
                UndoColl.Clear()
        End Select
        Select Case XI_UndoCount
            Case 0
                Exit Sub
        End Select
        UndoColl.Add(XICode & "-{XIU}-" & UndoCount & "-{XIU}-" & XIOriginalRow & "-{XIU}-" & XIModifiedRow)

    End Sub


    ''' <summary>
    ''' Undoes only the entries whose step number equals XI_UndoCount. Entries tagged "{URDE}"
    ''' re-add the original row at the end. Entries tagged "{URET}" find the row equal to the
    ''' modified text and put the original back in its place. Entries tagged "{URRC}" remove the row
    ''' equal to the original text.
    ''' </summary>
    Public Sub XI_RowUndo()
        '(V96,11.5)(nUndo)(+)
        On Error Resume Next
        Dim Spilted() As String
        Dim BackupColl As New Collection
        Dim xCounter As Integer
        Select Case UndoColl.Count
            Case 0
                Exit Sub
        End Select
        Select Case XI_UndoCount
            Case 0
                Exit Sub
        End Select
        xCounter = 0
        For Each xUndo As String In UndoColl
            xCounter = xCounter + 1
            ' UndoColl is read by the running 1-based counter, which gives the same entry as
            ' xUndo.
            Spilted = Split(UndoColl(xCounter), "-{XIU}-")
            Select Case Spilted(0)
                Case "{URDE}"
                    ' Val compares the step numbers as numbers rather than as text.
                    Select Case Val(XI_UndoCount)
                        Case Val(Spilted(1))
                            RowOrchid.Add(Spilted(2))
                    End Select
                Case "{URET}"
                    Select Case Val(XI_UndoCount)
                        Case Val(Spilted(1))
                            Dim xIndex As Integer = 0
                            Dim xFound As Boolean = False
                            For Each RowXInvite As String In RowOrchid
                                xIndex = xIndex + 1
                                Select Case RowXInvite.ToString
                                    Case Spilted(3)
                                        xFound = True
                                        Exit For
                                End Select
                            Next
                            Select Case xFound
                                Case True
                                    RowOrchid.Remove(xIndex)
                                    ' A match on the last row is re-added by appending, because
                                    ' the insert position is now past the end.
                                    If xIndex > RowOrchid.Count Then
                                        RowOrchid.Add(Spilted(2))
                                    Else
                                        RowOrchid.Add(Spilted(2), , xIndex)
                                    End If
                            End Select
                    End Select
                Case "{URRC}"
                    Select Case Val(XI_UndoCount)
                        Case Val(Spilted(1))
                            Dim xIndex As Integer = 0
                            Dim xFound As Boolean = False
                            For Each RowXInvite As String In RowOrchid
                                xIndex = xIndex + 1
                                Select Case RowXInvite.ToString
                                    Case Spilted(2)
                                        xFound = True
                                        Exit For
                                End Select
                            Next
                            Select Case xFound
                                Case True
                                    RowOrchid.Remove(xIndex)
                            End Select
                            ' Off the first page, any DrawRowsCount below 2 makes the current page
                            ' reload after the removal. All three cases call the same method.
                            Select Case PageCurrent
                                Case 1
                                Case Else
                                    Select Case DrawRowsCount
                                        Case 0
                                            XI_PageGoTo(PageCurrent)
                                        Case Is < 1
                                            XI_PageGoTo(PageCurrent)
                                        Case Is < 2
                                            XI_PageGoTo(PageCurrent)
                                    End Select
                            End Select
                    End Select
            End Select
        Next
        ' A second pass keeps the entries from other steps by copying them to BackupColl and
        ' refilling UndoColl, instead of removing entries from UndoColl while it is being
        ' enumerated.
        xCounter = 0
        BackupColl.Clear()
        For Each xUndo As String In UndoColl
            xCounter = xCounter + 1
            Spilted = Split(UndoColl(xCounter), "-{XIU}-")
            Select Case Val(XI_UndoCount)
                Case Val(Spilted(1))
                    Continue For
            End Select
            BackupColl.Add(xUndo.ToString)
        Next
        UndoColl.Clear()
        For Each xIndex As String In BackupColl
            UndoColl.Add(xIndex.ToString)
        Next
        ' Lowering the count makes the next call undo the step before this one.
        XI_UndoCount = XI_UndoCount - 1
        ' The selection, bookmark and multi-selection are cleared because the replayed entries may
        ' have shifted row positions.
        SelectedIndex = -1
        RowSelected = -1
        BookMarkIndex = "None"
        BookMarkPage = -1
        MultiLines = False
        MultiSelect(False, False)
        ' Rows are rebuilt with the current head index and all-rows setting, then the pages and
        ' page info are recalculated. Finally "XIRowUndo" is raised with the new step count.
        XI_RowsBuild(SortOrder.None, RowHeadIndex, SortAllRows)
        PageCalculatore()
        GetPageInfo()
        CommandCentral("XIRowUndo", XI_UndoCount)
    End Sub
#End Region
End Class
