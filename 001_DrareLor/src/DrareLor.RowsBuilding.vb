' Keeps the rows of the DrareLor control as encoded strings in RowOrchid, copies the page between
' ShowFrom + 1 and ShowFrom + XI_RowsShows into RowColl for drawing, and handles column sorting,
' header-strip mouse events and the sizing of the header and item surfaces. Callers add rows with
' XI_RowsCreate and then call XI_RowsBuild, which either sorts through a hidden ListView or
' reloads the page; XI_RowsClear empties both stores. XI_RowsBuild and XI_RowsClear run only while
' XIThemesAssistent and XISetupAssistent are "A" and XIHeadAssistent is "B". XIRowsAssistent
' becomes "A" on clearing and "B" once a page is loaded. A header click saves the selected row in
' MemText so that XI_SortTrack can find it again after sorting. Every procedure runs under On
' Error Resume Next, so a failing statement is skipped and execution continues.
Option Explicit On
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Resources
Partial Public Class DrareLor : Inherits System.Windows.Forms.UserControl
    '                       MAINLY********CONTROL*****ROWS****FUNCTIONS*****
    '                       MAINLY********CONTROL*****HEADS****FUNCTIONS*****
    '                       MAINLY********CONTROL*****BOX****BRALERIO*****


    Public Sub XI_RowsCreate(ByVal XIRowText As String, Optional ByVal XIRowKey As String = "", Optional ByVal XIRowFontColor As String = "-, -, -", Optional ByVal XIRowFontStyle As System.Drawing.FontStyle = FontStyle.Regular, Optional ByVal XIRowAlignment As Integer = 1, Optional ByVal XIRowCheckBox As Object = 0, Optional ByVal XIRowImage As String = "FileName", Optional ByVal XIImageIndex As Integer = 0, Optional ByVal XIRowIcon As String = "FileName", Optional ByVal XIIconIndex As Integer = 0, Optional ByVal XITextSection As String = "{XITextStyle}", Optional ByVal XISectionIndex As Integer = 0, Optional ByVal XISpecialFont As String = "", Optional ByVal XIUndoCreate As Boolean = True)
        ' Encodes one row as a single string and appends it to RowOrchid; nothing is drawn until
        ' XI_RowsBuild runs. The string holds the row text, then one tab per column, then the
        ' fields below joined by "-{XIG}-". The markers {NRIM}, {NRIC}, {NRCB} and {NRCD} stand
        ' for no image, no icon, no check box and no text section.
        On Error Resume Next
        Select Case XIRowText
            Case "" : XIRowText = ""
        End Select
        Select Case XISpecialFont
            ' An empty special font name falls back to the control-wide XI_SpecialFontName, so
            ' every stored row carries a font name.
            Case "" : XISpecialFont = XI_SpecialFontName
        End Select
        Select Case RowOrchid.Count
            Case 0
                RowOrchid.Clear()
        End Select
        Dim MyTextAlign As System.Windows.Forms.TextFormatFlags = TextFormatFlags.Default
        ' Values other than 1, 2 or 3 keep the default flags. The chosen flags are stored later as
        ' their numeric value through CStr.
        Select Case XIRowAlignment
            Case 1 : MyTextAlign = System.Windows.Forms.TextFormatFlags.Default : GoTo Disti
            Case 2 : MyTextAlign = System.Windows.Forms.TextFormatFlags.HorizontalCenter : GoTo Disti
            Case 3 : MyTextAlign = System.Windows.Forms.TextFormatFlags.Right : GoTo Disti
        End Select
Disti:
        ' Both the default argument and a path that does not exist become {NRIM}; a path that
        ' exists is stored as given.
        Select Case XIRowImage
            Case "FileName" : XIRowImage = "{NRIM}"
            Case Else
                Select Case IO.File.Exists(XIRowImage)
                    Case False : XIRowImage = "{NRIM}"
                End Select
        End Select
        Select Case XIRowIcon
            Case "FileName" : XIRowIcon = "{NRIC}"
            Case Else
                ' Icons come either from a file path or from the resource set, written as
                ' {XRS}{name.ico}. The resource key is the name with the prefix, braces and .ico
                ' removed, so {XRS}{open.ico} is looked up as open and stored as {XRS}{open}.
                ' Without XI_ResourceSetup, with an empty key or with an empty lookup result, the
                ' icon becomes {NRIC}.
                Select Case XIRowIcon.Contains("{XRS}{")
                    Case False
                        Select Case IO.File.Exists(XIRowIcon)
                            Case False : XIRowIcon = "{NRIC}"
                        End Select
                    Case True
                        Select Case XI_ResourceSetup
                            Case False : XIRowIcon = "{NRIC}"
                            Case True
                                Dim ResKey As String
                                ResKey = XIRowIcon
                                ResKey = Replace(ResKey, "{XRS}{", "")
                                ResKey = Replace(ResKey, "}", "")
                                ResKey = Replace(ResKey, ".ico", "")
                                Select Case ResKey
                                    Case "" : XIRowIcon = "{NRIC}"
                                End Select
                                Dim TestThis As String
                                TestThis = (XI_ResourceSystem.GetObject(ResKey).ToString)
                                Select Case TestThis
                                    Case "" : XIRowIcon = "{NRIC}"
                                    Case Else
                                        XIRowIcon = Replace(XIRowIcon, ".ico", "")
                                End Select
                        End Select
                End Select
                ' Whenever the icon argument is not the default, an image on the same index is
                ' dropped, so the icon wins that slot. With both indexes left at 0, the image is
                ' always dropped.
                Select Case XIImageIndex
                    Case XIIconIndex : XIRowImage = "{NRIM}"
                End Select
        End Select
        ' A check box value of 1 or 2 claims index 1: an icon at index 1 is dropped, otherwise an
        ' image at index 1 is. Any other value, including the default 0, is stored as {NRCB}.
        Select Case XIRowCheckBox
            Case 1
                Select Case 1
                    Case XIIconIndex
                        XIRowIcon = "{NRIC}"
                    Case XIImageIndex
                        XIRowImage = "{NRIM}"
                End Select
            Case 2
                Select Case 1
                    Case XIIconIndex
                        XIRowIcon = "{NRIC}"
                    Case XIImageIndex
                        XIRowImage = "{NRIM}"
                End Select
            Case Else
                XIRowCheckBox = "{NRCB}"
        End Select
        ' Text sections are kept only when XI_AllowVariableText is True and the value matches one
        ' of the listed markers, compared case-insensitively; the caller's casing is what gets
        ' stored. Anything else becomes {NRCD}.
        Select Case XI_AllowVariableText
            Case True
                Select Case UCase(XITextSection)
                    Case UCase("{XB}")
                    Case UCase("{XB}{XL}")
                    Case UCase("{XB}{XC}")
                    Case UCase("{XB}{XR}")
                    Case UCase("{XI}")
                    Case UCase("{XI}{XL}")
                    Case UCase("{XI}{XC}")
                    Case UCase("{XI}{XR}")
                    Case UCase("{XS}")
                    Case UCase("{XS}{XL}")
                    Case UCase("{XS}{XC}")
                    Case UCase("{XS}{XR}")
                    Case UCase("{XU}")
                    Case UCase("{XU}{XL}")
                    Case UCase("{XU}{XC}")
                    Case UCase("{XU}{XR}")
                    Case UCase("{XL}")
                    Case UCase("{XC}")
                    Case UCase("{XR}")
                    Case Else : XITextSection = "{NRCD}"
                End Select
            Case False
                XITextSection = "{NRCD}"
        End Select
        ' Colours other than the default "-, -, -" are normalised to one space after each comma,
        ' so "255,0 ,  0" becomes "255, 0, 0". Equal colours therefore give equal strings for the
        ' duplicate test below.
        Select Case XIRowFontColor
            Case "-, -, -"
            Case Else
                XIRowFontColor = Replace(XIRowFontColor, " ", "")
                XIRowFontColor = Replace(XIRowFontColor, ",", ", ")
        End Select
        Dim SafeKey As String
        ' XISafeKey advances on every call, whether or not a key is given.
        XISafeKey += 1
        Select Case XIRowKey
            ' Without a caller key, the counter is embedded in the string, so the row differs from
            ' every earlier unkeyed row even when all other fields match. It is added to RowOrchid
            ' without a collection key.
            Case "" 'SAFEST NO REPEAT DEFAULT"
                SafeKey = (XIRowText & StrDup(ColumnColl.Count, vbTab) & "-{XIG}-" & XIRowFontColor & "-{XIG}-" & CStr(XIRowFontStyle) & "-{XIG}-" & CStr(MyTextAlign) & "-{XIG}-" & XIRowCheckBox & "-{XIG}-" & XIRowImage & "-{XIG}-" & XIImageIndex & "-{XIG}-" & XIRowIcon & "-{XIG}-" & XIIconIndex & "-{XIG}-" & XITextSection & "-{XIG}-" & XISectionIndex & "-{XIG}-" & XISafeKey & "-{XIG}-" & XISpecialFont)
                Me.RowOrchid.Add(New [String](SafeKey))
                Select Case XIUndoCreate
                    Case True
                        XI_UndoCount += 1
                        ' Each recorded creation takes the next XI_UndoCount number and carries
                        ' the full row string.
                        XI_UndoCreate("{URRC}", CStr(XI_UndoCount), SafeKey, "NA")
                End Select
                Exit Sub
            ' With a caller key, the key takes the counter's place in the string. The row is
            ' skipped when an identical whole string already exists; otherwise it is added with
            ' XIRowKey as its collection key. Only the whole string is compared, not the key
            ' alone.
            Case Else : Dim ReAllow As Boolean = True
                'SAFEST NO REPEAT RESTRICTOR
                SafeKey = (XIRowText & StrDup(ColumnColl.Count, vbTab) & "-{XIG}-" & XIRowFontColor & "-{XIG}-" & CStr(XIRowFontStyle) & "-{XIG}-" & CStr(MyTextAlign) & "-{XIG}-" & XIRowCheckBox & "-{XIG}-" & XIRowImage & "-{XIG}-" & XIImageIndex & "-{XIG}-" & XIRowIcon & "-{XIG}-" & XIIconIndex & "-{XIG}-" & XITextSection & "-{XIG}-" & XISectionIndex & "-{XIG}-" & XIRowKey & "-{XIG}-" & XISpecialFont)
                For Each ThisString As String In Me.RowOrchid
                    Select Case ThisString.ToString
                        Case SafeKey : ReAllow = False : Exit For
                    End Select
                Next
                Select Case ReAllow
                    Case True
                        Me.RowOrchid.Add(New [String](SafeKey), XIRowKey, Nothing, Nothing)
                        Select Case XIUndoCreate
                            Case True
                                XI_UndoCount += 1
                                XI_UndoCreate("{URRC}", CStr(XI_UndoCount), SafeKey, "NA")
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Loads rows for display, optionally sorting them first by one column. Sorting uses an
    ''' off-screen ListView: each item's text is the chosen column's value and its second subitem
    ''' holds the whole row string, so reading the items back in order yields the sorted rows. The
    ''' ListView compares item text as strings, so numbers order as text, for example "10" before
    ''' "9".
    ''' </summary>
    Public Sub XI_RowsBuild(Optional ByVal SortRows As System.Windows.Forms.SortOrder = SortOrder.Ascending, Optional ByVal XIHeadIndex As Integer = 1, Optional ByVal SortAllPages As Boolean = True)
        On Error Resume Next
        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select
        Select Case XIThemesAssistent
            Case "A" '############                    Its Enabled (1)          ########################
            Case Else
                Exit Sub
        End Select
        Select Case XISetupAssistent
            Case "A" '############                    Its Enabled (2)          ########################
            Case Else
                Exit Sub
        End Select
        Select Case XIHeadAssistent
            Case "B" '############                    Its Active (3)          ########################
            Case Else
                Exit Sub
        End Select
        Select Case XIRowsAssistent
            Case "A" 'The Controls is Initialized and its okey to use.
        End Select
        System.Windows.Forms.Application.DoEvents()
        Select Case Me.RowOrchid.Count
            Case 0 '### NO ROW
            Case Else
                ' A column index past the last column is clamped to ColumnColl.Count. Each row
                ' string carries ColumnColl.Count tabs after its text, so element XIHeadIndex - 1
                ' of the split always exists. For example, with 3 columns and the text "a" tab
                ' "b", the split gives a, b, two empty values and the encoded trailer, and column
                ' 3 reads as empty.
                Select Case XIHeadIndex
                    Case Is > ColumnColl.Count - 1 : XIHeadIndex = ColumnColl.Count
                End Select
                Select Case XIHeadIndex
                    ' A column below 1 names no column: sorting is skipped and only the current
                    ' page is reloaded.
                    Case Is < 1 : GoTo NoSort
                End Select
                Select Case SortRows
                    Case System.Windows.Forms.SortOrder.None : GoTo NoSort
                    Case Else
                        ' During a header click, HeadSortClick is set and the caller's order is
                        ' ignored: the previous RowSortRows is flipped, and a previous None stays
                        ' None.
                        Select Case HeadSortClick
                            Case True
                                Select Case RowSortRows
                                    Case SortOrder.Descending : SortRows = SortOrder.Ascending
                                    Case SortOrder.Ascending : SortRows = SortOrder.Descending
                                    Case Else : SortRows = SortOrder.None
                                End Select
                        End Select
                        ' The helper ListView is added to the control and moved 999 pixels up and
                        ' to the left, out of the visible area. It is removed again at Disti.
                        Dim ListMemory As New System.Windows.Forms.ListView
                        Me.Controls.Add(ListMemory)
                        ListMemory.Left -= 999
                        ListMemory.Top -= 999
                        ListMemory.View = View.Details
                        ListMemory.Columns.Add("Sort")
                        ListMemory.Columns.Add("Text")
                        System.Windows.Forms.Application.DoEvents()
                        ListMemory.Sorting = SortRows
                        ' The order, column and scope are remembered so that a later header click
                        ' can flip the order and XI_SortTrack knows whether to search the page or
                        ' all rows.
                        Me.RowSortRows = SortRows
                        Me.RowHeadIndex = XIHeadIndex
                        Me.SortAllRows = SortAllPages
                        Dim ASortData() As String
                        Dim ListRowItems As System.Windows.Forms.ListViewItem
                        Dim SubItemisWork As System.Windows.Forms.ListViewItem.ListViewSubItemCollection
                        Select Case SortAllPages
                            ' Page-only sort. Rows ShowFrom + 1 to ShowFrom + XI_RowsShows are
                            ' read by 1-based position, sorted and written straight into RowColl.
                            ' RowOrchid keeps its order and only the visible page changes.
                            Case False '####################################### This method wasnt used for fast rows, but throu the pages| this method is fast so why not throu all and make the sorting coherent .
                                Dim BeginFrom As Integer = ShowFrom + 1
                                Dim EndFrom As Integer = ShowFrom + XI_RowsShows
                                For Ot As Integer = BeginFrom To EndFrom
                                    ASortData = Split(CStr(RowOrchid(Ot)), vbTab)
                                    ListRowItems = ListMemory.Items.Add(ASortData(XIHeadIndex - 1))
                                    SubItemisWork = ListRowItems.SubItems
                                    SubItemisWork.Add(RowOrchid(Ot))
                                    SubItemisWork = Nothing
                                Next
                                System.Windows.Forms.Application.DoEvents() 'SHOULD BE SORTED HERE
                                RowColl.Clear()
                                For Each Item As System.Windows.Forms.ListViewItem In ListMemory.Items
                                    RowColl.Add(Item.SubItems(1).Text)
                                Next
                                GoTo Disti
                            Case True
                                ' Whole sort. Every row is sorted, RowOrchid is rebuilt in the
                                ' ListView's order, and GetOrchidRows then refills RowColl for the
                                ' current page. The rebuilt entries are added without collection
                                ' keys.
                                For Each ItemKey As String In RowOrchid
                                    ASortData = Split(ItemKey.ToString, vbTab)
                                    ListRowItems = ListMemory.Items.Add(ASortData(XIHeadIndex - 1))
                                    SubItemisWork = ListRowItems.SubItems
                                    SubItemisWork.Add(ItemKey.ToString)
                                    SubItemisWork = Nothing
                                Next
                                System.Windows.Forms.Application.DoEvents() 'SHOULD BE SORTED HERE
                                RowOrchid.Clear()
                                For Each Item As System.Windows.Forms.ListViewItem In ListMemory.Items
                                    RowOrchid.Add(Item.SubItems(1).Text)
                                Next
                                GetOrchidRows() 'DISPLAY BY ROWS RESULT
                                GoTo Disti
                        End Select
Disti:
                        ' The jump to Punk7924 skips NoSort, because its GetOrchidRows would
                        ' reload the page from RowOrchid and replace a page-only sort with the
                        ' unsorted rows.
                        XIRowsAssistent = "B"
                        Me.Controls.Remove(ListMemory)
                        GoTo Punk7924
                End Select
        End Select
NoSort:
        ' Reached when there are no rows, no valid column, or SortOrder.None; the current page is
        ' reloaded in stored order.
        GetOrchidRows()
Punk7924:
        XI_Redraw(True, False)
        PageCalculatore()
        GetPageInfo()
        TmFocus.Interval = 100
        TmFocus.Enabled = True
    End Sub

    ''' <summary>
    ''' Empties both row stores and returns to the first page, behind the same three flag checks as
    ''' XI_RowsBuild. The surface is redrawn only when XIUpdateClearings is True; otherwise the old
    ''' picture stays until a later redraw.
    ''' </summary>
    Public Sub XI_RowsClear(Optional ByVal XIUpdateClearings As Boolean = False)
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A" '############                    Its Enabled (1)          ########################
            Case Else
                Exit Sub
        End Select
        Select Case XISetupAssistent
            Case "A" '############                    Its Enabled (2)          ########################
            Case Else
                Exit Sub
        End Select
        Select Case XIHeadAssistent
            Case "B" '############                    Its Active (3)          ########################
            Case Else
                Exit Sub
        End Select
        XI_PageGoFirst()
        ShowFrom = 0
        RowsCount = 0
        RowOrchid.Clear()
        Me.RowColl.Clear()
        XIRowsAssistent = "A" 'Blocks Operations Until XI_RowsBuild sets XIRowsAssistent to "B"
        Select Case XIUpdateClearings
            Case True : XI_Redraw(False, True)
        End Select
    End Sub
    ''' <summary>
    ''' Copies the current page from RowOrchid into RowColl, counting positions from 1. With
    ''' ShowFrom 20 and XI_RowsShows 10 it keeps rows 21 to 30, and a short last page keeps whatever
    ''' rows exist. It also clears the selection, lays out the surfaces through CheckHeadsControl
    ''' and marks the rows built. It does not redraw; that is left to the caller.
    ''' </summary>
    Private Sub GetOrchidRows()
        On Error Resume Next
        RowColl.Clear()
        System.Windows.Forms.Application.DoEvents()
        Dim TransBeg As Integer = Me.ShowFrom + 1
        Dim TransEnd As Integer = Me.ShowFrom + XI_RowsShows
        Dim ROrchid As Long = TransBeg
        Dim FORCounter As Integer = 0
        For Each CurentOrchid As String In Me.RowOrchid
            FORCounter += 1
            Select Case FORCounter
                Case Is >= TransBeg
                    Select Case FORCounter
                        Case Is <= TransEnd
                            Me.RowColl.Add(CurentOrchid.ToString)
                    End Select
            End Select
        Next
        SelectedIndex = -1
        RowSelected = -1
        CheckHeadsControl()
        XIRowsAssistent = "B"
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Makes the same page copy as GetOrchidRows but leaves the selection indexes unchanged and
    ''' redraws the control at the end.
    ''' </summary>
    Private Sub GetOrchidReCall()
        On Error Resume Next
        System.Windows.Forms.Application.DoEvents()
        Dim TransBeg As Integer = Me.ShowFrom + 1
        Dim TransEnd As Integer = Me.ShowFrom + XI_RowsShows
        Dim FORCounter As Integer = 0
        RowColl.Clear()
        For Each RowKey As String In RowOrchid
            FORCounter += 1
            Select Case FORCounter
                Case Is >= TransBeg
                    Select Case FORCounter
                        Case Is <= TransEnd
                            RowColl.Add(RowKey.ToString)
                    End Select
            End Select
        Next
        CheckHeadsControl()
        XIRowsAssistent = "B"
        XI_Redraw(True, False)
    End Sub

    ''' <summary>
    ''' Windows Forms raises Click before MouseClick, so MemText is first reset to "-1". That makes
    ''' XI_SortTrack return at once unless HeadsClick then stores a row.
    ''' </summary>
    Private Sub BralerioHeads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioHeads.Click
        On Error Resume Next
        '| Important Prescaler -1 Needed...
        BralerioTeck.Visible = False
        MemText = "-1"
        TmFocus.Interval = 300
        TmFocus.Enabled = True
    End Sub
    ''' <summary>
    ''' Header clicks are ignored while CanHeadClick is False.
    ''' </summary>
    Private Sub BralerioHeads_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioHeads.MouseClick
        On Error Resume Next
        Select Case CanHeadClick
            Case True : HeadsClick(e)
        End Select
    End Sub
    ''' <summary>
    ''' HeadMouseMoveIndex is read after XIMouseSensitive runs; a value of 0 skips the sort
    ''' handling, and only the focus timer is rearmed.
    ''' </summary>
    Private Sub HeadsClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        BralerioTeck.Visible = False
        Me.XIMouseSensitive("", e, 0)
        Select Case HeadMouseMoveIndex
            Case Is <> 0
                '| Important Prescaler -2 Needed...
                MemText = CStr(RowColl(RowSelected))
                Me.BookMarkPage = -1
                Me.BookMarkIndex = "None"
                Me.MultiLines = False
                MultiSelect(False, False)
                SelectedIndex = -1
                RowSelected = -1
                XI_RowColumnClick()
                ' HeadSortClick is True only for the duration of the CommandCentral call, so any
                ' XI_RowsBuild run inside that call flips the stored order instead of using its
                ' argument.
                HeadSortClick = True
                CommandCentral("XIHeadsClick", "")
                HeadSortClick = False
        End Select
        TmFocus.Interval = 300
        TmFocus.Enabled = True
    End Sub
'#############          | Inaportant Function Needed To Be Called By A Client Consumer| Or From The Control Itself, Read Again, Not Normaly ;)             #########################################
    Public Sub XI_SortTrack(ByVal TrackOnlyPage As Boolean)
        ' Finds the row saved in MemText after a sort and, unless told to track only the page,
        ' selects it. With page-only sorting it searches RowColl and stays on PageCurrent, and it
        ' forces TrackOnlyPage so nothing is selected. With whole sorting it searches RowOrchid,
        ' counting pages as it goes, and jumps to the page found. FORCounter ends as the 1-based
        ' position on that page.
        On Error Resume Next
        Select Case MemText
            Case "-1" : Exit Sub
        End Select
        Dim FORCounter As Integer = 0
        Dim RowsTillPage As Integer = 0
        Select Case SortAllRows
            Case False '###################################################################################################|This is fast it comes From XIRowCollection|
                For Each Value As String In RowColl
                    FORCounter += 1
                    Select Case Value.ToString
                        Case MemText 'Values found here works only From the Page None Outside .
                            Exit For
                    End Select
                Next
                RowsTillPage = PageCurrent
                TrackOnlyPage = True
            Case True
                For Each Value As String In RowOrchid
                    FORCounter += 1
                    Select Case Value.ToString
                        Case MemText : Exit For
                    End Select
                    ' FORCounter restarts at 0 each time it reaches XI_RowsShows without a match,
                    ' so it ends as the position within the page and RowsTillPage as the 0-based
                    ' page. E.g. with 10 rows per page and the match 23rd: two wraps, FORCounter 3,
                    ' XI_PageGoTo(3); the match 10th stays FORCounter 10 on page 1.
                    Select Case CInt(FORCounter Mod XI_RowsShows)
                        Case 0
                            RowsTillPage += 1
                            FORCounter = 0
                    End Select
                Next
                XI_PageGoTo(RowsTillPage + 1)
        End Select
        Select Case TrackOnlyPage
            Case False
                SelectedIndex = FORCounter
                ' Only the whole-row search reaches here, so BookMarkPage holds the 0-based page
                ' counted above, one less than the number passed to XI_PageGoTo.
                BookMarkPage = RowsTillPage
                BookMarkIndex = CStr(SelectedIndex)
                RowSelected = SelectedIndex : XI_Redraw(True, False)
                ' The new selection is then reported to CommandCentral as a left click.
                CommandCentral("XILeftClick", "")
        End Select
        TmFocus.Interval = 100
        TmFocus.Enabled = True
    End Sub
    ''' <summary>
    ''' While header clicks are allowed, each move updates the pointer state, repaints the header
    ''' strip, and arms TmSensitive at 100 ms with SensitiveCode set to "HeadsMouseMove" for its
    ''' tick.
    ''' </summary>
    Private Sub BralerioHeads_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioHeads.MouseMove
        On Error Resume Next
        Select Case CanHeadClick
            Case False : Exit Sub
        End Select
        XIMouseSensitive(sender, e, 0)
        HeadMouseMove = True
        Me.BralerioHeads.Invalidate() 'The Control Gets Forced to Redraw itself just here.
        SensitiveCode = "HeadsMouseMove"
        TmSensitive.Interval = 100
        TmSensitive.Enabled = True
    End Sub
    ''' <summary>
    ''' Leaving the header strip queues "HeadsMouseLeave" on the same timer, but only while header
    ''' clicks are allowed.
    ''' </summary>
    Private Sub BralerioHeads_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioHeads.MouseLeave
        On Error Resume Next
        Select Case CanHeadClick
            Case False : Exit Sub
        End Select
        SensitiveCode = "HeadsMouseLeave"
        TmSensitive.Interval = 100
        TmSensitive.Enabled = True
    End Sub


''' <summary>
''' Resets scrolling to the top and lays out the two surfaces, both at the control's width. When
''' headers are shown, they sit at the top with the items just below. When XI_HeadsDisable is True,
''' the header strip is moved above the visible area by its own height and hidden, and the items
''' start at 0. The items surface is then sized through CheckFlagHeight.
''' </summary>
Private Sub CheckHeadsControl() '### Sets COnstant Heights And Other Bruis ;)
    On Error Resume Next
    Select Case XIThemesAssistent
        Case "A" '############                        Its Enabled (1)           ########################
        Case Else : Exit Sub
    End Select
    ScrollIndex = 0
    Select Case BralerioItems.Width
        Case Is <> Me.Width
            BralerioItems.Width = Me.Width
            BralerioHeads.Width = Me.Width
    End Select
    Select Case XI_HeadsDisable
        Case False
Helm:       BralerioHeads.Top = 0
            BralerioHeads.Visible = True
            BralerioItems.Top = BralerioHeads.Height
        Case True
            BralerioHeads.Top = 0 - BralerioHeads.Height
            BralerioHeads.Visible = False
            BralerioItems.Top = 0
    End Select
    CheckFlagHeight()
End Sub
''' <summary>
''' Sizes BralerioItems in multiples of XI_DrawHeight plus six spare rows. With XI_DrawHeight 20, a
''' 300-pixel control and XI_RowsShows 10, the fit count is 15 + 6 = 21, which is more than 10, so
''' the height becomes 300 + 120 = 420. With XI_RowsShows 30 the fit count is not greater, so the
''' height is 30 × 20 + 120 = 720.
''' </summary>
Private Sub CheckFlagHeight() '## Needs To Free From OutSide to make sure The height its okey !!! I think the FIX is quite cool!
    On Error Resume Next
    Select Case XIThemesAssistent
        Case "A" '############                        Its Enabled (1)           ########################
        Case Else : Exit Sub
    End Select
    Dim XIHeadsHeight As Integer = XI_DrawHeight * 6
    Dim XIDefaultLastHeight As Integer = XI_DrawHeight * XI_RowsShows
    Dim XIFinalDivide As Integer = CInt(Math.Round(Me.Height / XI_DrawHeight) + 6) 'Always Extends 6 almost invisibile rows but needed for fast scrolling ;)
    Select Case XIFinalDivide
        Case Is > XI_RowsShows 'TOO MUCH
            Select Case BralerioItems.Height
                Case (Me.Height + XIHeadsHeight) 'SETTING ITSELFE TIMES AND AGAIN ...
                Case Else : BralerioItems.Height = Me.Height + XIHeadsHeight
            End Select
        Case Is <= XI_RowsShows
            Select Case BralerioItems.Height
                Case XIDefaultLastHeight + XIHeadsHeight 'SETTING ITSELF TIMES AND AGAIN SO UNEEDED..
                Case Else : BralerioItems.Height = XIDefaultLastHeight + XIHeadsHeight
            End Select
    End Select
End Sub

End Class
