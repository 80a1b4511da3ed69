' Paints the rounded page-bar buttons of the DrareLor control, tracks which button the mouse is
' over, and searches the stored rows so the view can move to the page and row of a match. The
' keyboard and mouse handlers do little work themselves: they set SensitiveCode and start the
' TmSensitive timer, and the work named by that code runs when the timer fires. The hover handlers
' write MouseSlideName, and BralerioConPaeA_Paint reads it to choose its lighter colour. The
' BralerioConIno paint handlers pick a colour and pass the drawing to ControlDrawMode, which calls
' DrawControlGradient when fading is on. XI_PageSearch walks RowOrchid page by page and is guarded
' by SearchRelease, which is False while a search runs and makes a nested call skip the scan.
Imports System.Drawing
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl
#Region "Internal DrareLor Properties/Variables"
    'Row Settings
    
    'Main Control Color Properties

#End Region

#Region "(Page EventHandler)"
    ''' <summary>
    ''' Enter (13) and Escape (27) are handled the same way: the key is swallowed and finishing the
    ''' edit is left to the timer as XIEditDone, 10 ms later. The timer is disabled before its
    ''' interval is set, so it starts a fresh countdown even if it was already running.
    ''' </summary>
    Private Sub BralerioEdit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles BralerioEdit.KeyPress
        On Error Resume Next
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            TmSensitive.Enabled = False
            SensitiveCode = "XIEditDone"
            TmSensitive.Interval = 10
            TmSensitive.Enabled = True
        End If
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            TmSensitive.Enabled = False
            SensitiveCode = "XIEditDone"
            TmSensitive.Interval = 10
            TmSensitive.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Works out which column an edit applies to and whether the click fell in the upper band of a
    ''' row. XIMouseSensitive is called before XI_HeadSelected and XI_MouseMove are read. A zero
    ''' XI_HeadSelected means no column, and then EditColumnIndex and XIEditPriority are left as
    ''' they were. DoEvents lets pending messages, such as the repaint after hiding BralerioTeck, be
    ''' processed first.
    ''' </summary>
    Private Sub XI_EditLocation(ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error Resume Next
        BralerioTeck.Visible = False
        System.Windows.Forms.Application.DoEvents()
        XIMouseSensitive("", e, 0)
        Select Case XI_HeadSelected
            Case 0
                '##################################################################
                '################ Row Return Point
                'Do Nothing Row Was not selected
            Case Else
                '##################################################################
                '################ Row Return Point
                Dim tmpPointY As Integer
                ' XI_MouseMove is treated as a row index, so tmpPointY is the top of that row in
                ' pixels. For example, row 3 at a draw height of 32 gives 96. A click at Y 110
                ' then sets XIEditPriority True, because 110 is not above 116, while Y 120 sets it
                ' False.
                tmpPointY = (XI_MouseMove * XI_DrawHeight)
                ' The row height without the override spacing picks the case. Only 32, 48, 64 and
                ' 96 are matched, and each applies the same 20-pixel threshold, so any other
                ' height leaves XIEditPriority as it was.
                Select Case XI_DrawHeight - XI_OverrideRowSpacing
                    Case "32" '1
                        Select Case e.Y
                            Case Is > tmpPointY + 20
                                XIEditPriority = False
                            Case Else
                                XIEditPriority = True
                        End Select
                    Case "48" '2
                        Select Case e.Y
                            Case Is > tmpPointY + 20
                                XIEditPriority = False
                            Case Else
                                XIEditPriority = True
                        End Select
                    Case "64" '3
                        Select Case e.Y
                            Case Is > tmpPointY + 20
                                XIEditPriority = False
                            Case Else
                                XIEditPriority = True
                        End Select
                    Case "96" '4
                        Select Case e.Y
                            Case Is > tmpPointY + 20
                                XIEditPriority = False
                            Case Else
                                XIEditPriority = True
                        End Select
                End Select
                EditColumnIndex = XI_HeadSelected
        End Select
        System.Windows.Forms.Application.DoEvents()
    End Sub
#End Region
    ''' <summary>
    ''' Searches the rows after the current XI_RowSelected and, on a hit, selects that row and moves
    ''' to its page. HeadIndex "All" matches against the whole title part of a row, while a number
    ''' picks one 1-based column of it. Returns 1 when a row is found, 2 when nothing was found and
    ''' the selection was cleared, and 0 when rows were tested in substring mode without a match,
    ''' leaving the selection unchanged.
    ''' </summary>
    Public Function XI_PageSearch(ByVal SearchText As String, Optional ByVal HeadIndex As String = "All", Optional ByVal StartFromPage As Integer = 1, Optional ByVal WholeWord As Boolean = False, Optional ByVal ForwardSearch As Boolean = True, Optional ByVal SearchFirstLetter As Integer = 0) As Integer
        On Error Resume Next
        Dim StringA As String 'Make title
        Dim StringB As String 'loop title
        Dim StringC As String 'First Letter Search
        Dim Increment As Integer 'Increment towards the requested row
        Dim DeadString As Boolean 'Determine if Found
        Dim PageCount As Integer 'Page holding the found row
        Dim RetrunPoint As Integer 'Return point in order to write proper page
        Dim SubSplit() As String 'Two titles in title split
        Dim TitleValue() As String 'Split Up section of title

        Dim RowCount As Integer = XI_RowsShows
        Dim GammaBoy As Integer = 0
        Increment = 0
        PageCount = 0
        RetrunPoint = 0
        DeadString = False
        Application.DoEvents()
        ' While SearchRelease is False the scan is skipped. The call then falls through with
        ' nothing found and GammaBoy at 0, so it clears the selection and returns 2. Otherwise the
        ' guard is set False here and back to True at the end.
        Select Case SearchRelease
            Case False
            Case True
                SearchRelease = False
                ' A backward search restarts from the top: XI_RowSelected is reset to 0 so every
                ' row qualifies, and the view is moved to StartFromPage.
                Select Case ForwardSearch
                    Case False
                        XI_RowSelected = 0
                        BralerioZeroPoint()
                    Case True
                End Select
                Select Case HeadIndex
                    Case "All"
                    ' HeadIndex is a string compared numerically here. A column number of
                    ' ColumnColl.Count or more is set to ColumnColl.Count.
                    Case Is > ColumnColl.Count - 1
                        'For users who may ask for a number of higher value then exist.
                        HeadIndex = CStr(ColumnColl.Count)
                End Select
                Select Case ForwardSearch
                    Case False
                        XI_PageGoTo(StartFromPage)
                    Case True
                End Select
                ' A StartFromPage of 0 is treated as page 1.
                Select Case StartFromPage
                    Case 0
                        XI_PageGoTo(1)
                End Select
                ' Matching ignores case because both the search text and each row value are
                ' lower-cased. StringC holds the first SearchFirstLetter characters of the search
                ' text for prefix matching.
                StringA = LCase("")
                StringB = LCase(SearchText)
                StringC = Microsoft.VisualBasic.Left(StringB, SearchFirstLetter)
                GammaBoy = 0
                For Each Read As String In RowOrchid
                    DeadString = False
                    ' Counting happens before the skip test, so page numbers stay right for every
                    ' row. Each time Increment is a multiple of RowCount, a new page starts and
                    ' RetrunPoint restarts. With 10 rows a page, the 25th row gives PageCount 3
                    ' and RetrunPoint 5.
                    Select Case Increment Mod RowCount
                        Case 0
                            RetrunPoint = 0
                            PageCount = PageCount + 1
                    End Select
                    Increment = Increment + 1
                    RetrunPoint = RetrunPoint + 1

                    ' The title part of a row is the text before the "-{XIG}-" marker, and it
                    ' holds tab-separated column values.
                    SubSplit = Split(Read.ToString, "-{XIG}-")
                    TitleValue = Split(SubSplit(0), Chr(9))
                    Select Case Increment
                        ' Only rows after the current selection are tested, which lets repeated
                        ' forward searches move on to the next match.
                        Case Is > XI_RowSelected
                            StringA = ""
                            Select Case HeadIndex
                                Case "All"
                                    StringA = LCase(SubSplit(0))
                                Case Else
                                    ' If the row has fewer values than HeadIndex, On Error Resume
                                    ' Next skips the failing index and StringA stays empty.
                                    StringA = LCase(TitleValue(HeadIndex - 1))
                            End Select
                            ' Substring mode stops at the first row whose text contains the search
                            ' text; an empty search text matches the first row tested. When a row
                            ' does not match, GammaBoy records it as the last row tested.
                            ' Whole-word mode needs a tab-separated value equal to the search
                            ' text. Its inner Exit For leaves only the value loop, so DeadString
                            ' is checked to leave the row loop as well.
                            Select Case WholeWord
                                Case False
                                    Select Case StringA.Contains(StringB)
                                        Case True
                                            DeadString = True
                                            Exit For
                                    End Select
                                    GammaBoy = Increment
                                Case True
                                    Dim SplitterWord() As String
                                    SplitterWord = Split(StringA, Chr(9))
                                    For IndexBoy As Integer = 0 To UBound(SplitterWord)
                                        Select Case SplitterWord(IndexBoy)
                                            Case StringB
                                                DeadString = True
                                                Exit For
                                        End Select
                                    Next
                                    Select Case DeadString
                                        Case True
                                            Exit For
                                    End Select
                            End Select
                            ' A prefix match is tried on rows that failed the test above: the
                            ' first SearchFirstLetter characters of the value must equal the same
                            ' number of characters from the search text. Left returns the whole
                            ' string when it is shorter, so with SearchFirstLetter 3 the value
                            ' "ab" matches only the search text "ab".
                            Select Case SearchFirstLetter
                                Case 0
                                Case Else
                                    StringA = Microsoft.VisualBasic.Left(StringA, SearchFirstLetter)
                                    Select Case StringC
                                        Case StringA
                                            DeadString = True
                                            Exit For
                                    End Select
                            End Select
                    End Select
                Next
        End Select

        '########################
        Select Case DeadString
            Case True
                'Yeld Project, Return Page & Row
                Select Case Increment
                    ' The page changes when the match is at or past row XI_RowsShows. An earlier
                    ' match leaves the current page as it is, except in a backward search.
                    Case Is >= XI_RowsShows
                        XI_PageGoTo(PageCount)
                    Case Else
                        If Not ForwardSearch Then XI_PageGoTo(PageCount)
                End Select
                ' RetrunPoint is the 1-based position of the match within its page, so
                ' SelectedIndex points to a row on the page shown, not to a position in RowOrchid.
                SelectedIndex = RetrunPoint
                RowSelected = SelectedIndex
                ' Any multi-selection and bookmark are cleared before the found row is tracked,
                ' page info is refreshed, XIPageSearch is reported through CommandCentral and the
                ' grid is redrawn.
                MultiSelect(False, False)
                BookMarkPage = -1
                BookMarkIndex = "None"
                MultiSelectAll = True
                Select Case SelectedIndex
                    Case -1
                    Case 0
                    Case Else
                        XI_RowTrack(SelectedIndex, True, "")
                End Select
                GetPageInfo()
                CommandCentral("XIPageSearch", "")
                XI_Redraw(False, True)
                XI_PageSearch = 1
            Case False
                'Touch nothing, Return zilch.
                Select Case GammaBoy
                    Case 0
                        XI_RowSelected = 0
                        SelectedIndex = -1
                        RowSelected = -1
                        XI_PageSearch = 2
                    Case Else
                        XI_PageSearch = 0
                End Select
        End Select
        ' The guard is released on every path, including the one where the scan was skipped.
        SearchRelease = True
        Return XI_PageSearch
    End Function
    ''' <summary>
    ''' Sets the PageCount field to the pages RowOrchid needs, rounded up, so 25 rows at 10 a page
    ''' give 3. BralerioHeads is refreshed only when there is more than one page.
    ''' </summary>
    Private Sub PageCalculatore()
        On Error Resume Next
        Dim Increment As Integer
        Dim RowCount As Integer
        Increment = 0
        RowCount = XI_RowsShows
        PageCount = 0
        For Each Read As String In RowOrchid
            Select Case Increment Mod RowCount
                Case 0
                    PageCount = PageCount + 1
            End Select
            Increment = Increment + 1
        Next
        Select Case PageCount
            Case Is > 1
                BralerioHeads.Refresh()
        End Select
    End Sub
    ''' <summary>
    ''' Draws a pill-shaped button. A band of BackColor goes across the middle, the 10-pixel end
    ''' strips are reset to XI_ColorGround, a circle Height wide is drawn at each end to round them
    ''' off, and the caption goes on last. Fade matters only when XI_ControlFade is True. "No" gives
    ''' the same flat drawing as fading off, and any other value fills the circles, and a band inset
    ''' 10 pixels, with vertical gradients from DrawControlGradient.
    ''' </summary>
    Private Sub ControlDrawMode(ByVal Obj As Object, ByVal e As PaintEventArgs, ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal BackColor As Pen, Optional ByVal Fade As String = "Yes")
        On Error Resume Next
        With e.Graphics
            .SmoothingMode = SmoothingMode.HighQuality
            Select Case XI_ControlFade
                Case False
                    ' The middle band starts one pixel above 0 and is Height + 1 tall, whatever
                    ' Top is. The end strips are painted after it, so its square corners vanish
                    ' under the ground colour before the circles go on.
                    .FillRectangle(BackColor.Brush, Left + 8, -1, Width - 16, Height + 1)

                    .FillRectangle(XI_ColorGround.Brush, Left, Top, 10, Height)
                    .FillRectangle(XI_ColorGround.Brush, Left + Width - 10, Top, 10, Height)

                    .DrawEllipse(BackColor, Left + 1, Top, Height - 0, Height - 1)
                    ' For example, Width 80 and Height 24 at Left 0 give a band from 8 to 72, end
                    ' strips at 0 to 10 and 70 to 80, and circles at x 1 and 55, the right one
                    ' reaching 79.
                    .DrawEllipse(BackColor, Left + Width - Height - 1, Top, Height - 0, Height - 1)

                    .FillEllipse(BackColor.Brush, Left + 1, Top, Height - 0, Height - 1)
                    .FillEllipse(BackColor.Brush, Left + Width - Height - 1, Top, Height - 0, Height - 1)
                Case True
                    Select Case Fade
                        Case "No"

                            .FillRectangle(BackColor.Brush, Left + 8, -1, Width - 16, Height + 1)

                            .FillRectangle(XI_ColorGround.Brush, Left, Top, 10, Height)
                            .FillRectangle(XI_ColorGround.Brush, Left + Width - 10, Top, 10, Height)

                            .DrawEllipse(BackColor, Left + 1, Top, Height - 0, Height - 1)
                            .DrawEllipse(BackColor, Left + Width - Height - 1, Top, Height - 0, Height - 1)

                            .FillEllipse(BackColor.Brush, Left + 1, Top, Height - 0, Height - 1)
                            .FillEllipse(BackColor.Brush, Left + Width - Height - 1, Top, Height - 0, Height - 1)

                        Case Else
                            .FillRectangle(XI_ColorGround.Brush, Left, Top, 10, Height)
                            .FillRectangle(XI_ColorGround.Brush, Left + Width - 10, Top, 10, Height)

                            ' In the fading path the circles are filled before their outlines are
                            ' drawn. The gradient band goes on last, so it lies over the inner
                            ' parts of the circles.
                            DrawControlGradient(Obj, e, "FillEllipse", Left + 1, Top, Height - 0, Height - 1, BackColor, LinearGradientMode.Vertical, False)
                            DrawControlGradient(Obj, e, "FillEllipse", Left + Width - Height - 1, Top, Height - 0, Height - 1, BackColor, LinearGradientMode.Vertical, False)

                            .DrawEllipse(BackColor, Left + 1, Top, Height - 0, Height - 1)
                            .DrawEllipse(BackColor, Left + Width - Height - 1, Top, Height - 0, Height - 1)

                            DrawControlGradient(Obj, e, "FillRectangle", Left + 10, -1, Width - 20, Height + 1, BackColor, LinearGradientMode.Vertical, False)

                    End Select
            End Select

            ' The caption is placed 2 pixels inside the control's own bounds, not relative to Left
            ' and Top. Obj is late-bound, so it must expose Text, Width and Height.
            TextRenderer.DrawText(e.Graphics, Obj.Text, ControlFontStyle, New Rectangle((2), 1, (Obj.Width - 2), (Obj.Height - 2)), XI_ColorHeadText.Color, ControlTextAlignment)
        End With

    End Sub
    ''' <summary>
    ''' Picks the button colour and paints through ControlDrawMode. Block views 12 to 15, or
    ''' XI_ColorEffect on, get a new pen 4 steps lighter than XI_ColorAthena on each channel;
    ''' otherwise the shared XI_ColorMarrow pen is used.
    ''' </summary>
    Private Sub BralerioConInoA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConInoA.Paint
        On Error Resume Next
        Dim ThemeColor As Pen
        Select Case XI_ArenaBlockView
            Case 12, 13, 14, 15
                ' The +4 has no cap, so each XI_ColorAthena channel must be 251 or less for
                ' Color.FromArgb to accept it.
                ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                ' The button is painted from the origin at the sender's own size, so the pill
                ' fills the whole control.
                ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
            Case Else
                Select Case XI_ColorEffect
                    Case False
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, XI_ColorMarrow, "Yes")
                    Case True
                        ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
                End Select
        End Select
        ' Only the pen created here is disposed. ThemeColor stays Nothing when XI_ColorMarrow is
        ' used, so the shared pen is left alone.
        If ThemeColor IsNot Nothing Then ThemeColor.Dispose()

    End Sub

    ''' <summary>
    ''' Same colour choice as BralerioConInoA_Paint.
    ''' </summary>
    Private Sub BralerioConInoB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConInoB.Paint
        On Error Resume Next

        Dim ThemeColor As Pen
        Select Case XI_ArenaBlockView
            Case 12, 13, 14, 15
                ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
            Case Else
                Select Case XI_ColorEffect
                    Case False
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, XI_ColorMarrow, "Yes")
                    Case True
                        ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
                End Select
        End Select
        If ThemeColor IsNot Nothing Then ThemeColor.Dispose()
    End Sub
    ''' <summary>
    ''' Same colour choice as BralerioConInoA_Paint.
    ''' </summary>
    Private Sub BralerioConInoD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConInoD.Paint
        On Error Resume Next
        Dim ThemeColor As Pen
        Select Case XI_ArenaBlockView
            Case 12, 13, 14, 15
                ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
            Case Else
                Select Case XI_ColorEffect
                    Case False
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, XI_ColorMarrow, "Yes")
                    Case True
                        ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
                End Select
        End Select
        If ThemeColor IsNot Nothing Then ThemeColor.Dispose()
    End Sub

    ''' <summary>
    ''' Same colour choice as BralerioConInoA_Paint.
    ''' </summary>
    Private Sub BralerioConInoC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConInoC.Paint
        On Error Resume Next
        Dim ThemeColor As Pen
        Select Case XI_ArenaBlockView
            Case 12, 13, 14, 15
                ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
            Case Else
                Select Case XI_ColorEffect
                    Case False
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, XI_ColorMarrow, "Yes")
                    Case True
                        ThemeColor = New Pen(Color.FromArgb(XI_ColorAthena.Color.R + 4, XI_ColorAthena.Color.G + 4, XI_ColorAthena.Color.B + 4))
                        ControlDrawMode(sender, e, 0, 0, sender.Width, sender.Height, ThemeColor, "Yes")
                End Select
        End Select
        If ThemeColor IsNot Nothing Then ThemeColor.Dispose()
    End Sub
    ''' <summary>
    ''' Records the control under the mouse, or clears it when the mouse leaves, and asks the timer
    ''' to run PageMouseMove 100 ms later. BralerioConPaeA_Paint compares MouseSlideName with its
    ''' sender's Name to choose the hover colour. Obj is late-bound and must expose Name.
    ''' </summary>
    Private Sub MouseSlide(ByVal Obj As Object, ByVal MouseLeave As Boolean)
        On Error Resume Next
        Select Case MouseLeave
            Case False
                MouseSlideName = Obj.Name
            Case True
                MouseSlideName = ""
        End Select
        SensitiveCode = "PageMouseMove"
        TmSensitive.Interval = 100
        TmSensitive.Enabled = True
    End Sub

    ''' <summary>
    ''' Leaving the button clears MouseSlideName, so its next paint uses the normal colour.
    ''' </summary>
    Private Sub BralerioConPaeA_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeA.MouseLeave
        On Error Resume Next
        MouseSlide(sender, True)
    End Sub
    Private Sub BralerioConPaeA_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioConPaeA.MouseMove
        On Error Resume Next
        MouseSlide(sender, False)
    End Sub
    ''' <summary>
    ''' Paints a 21-pixel round button, using the hover colour when MouseSlideName equals this
    ''' control's name and XI_ColorMarrow otherwise.
    ''' </summary>
    Private Sub BralerioConPaeA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConPaeA.Paint
        On Error Resume Next
        With e.Graphics
            .SmoothingMode = SmoothingMode.HighQuality
            Dim BackColorA As Pen
            ' The hover colour is XI_ColorMarrow lightened by 10 on each channel; a channel above
            ' 245 is capped at 255.
            Dim BackColorB As New Pen(Color.FromArgb(Math.Min(XI_ColorMarrow.Color.R + 10, 255), Math.Min(XI_ColorMarrow.Color.G + 10, 255), Math.Min(XI_ColorMarrow.Color.B + 10, 255)))
            Select Case MouseSlideName
                Case sender.Name
                    BackColorA = BackColorB
                Case Else
                    BackColorA = XI_ColorMarrow
            End Select

            Select Case XI_ControlFade
                Case False
                    .DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                    .FillEllipse(BackColorA.Brush, 1, 1, 21, 21)
                ' With fading on, an outer gradient disc and an XI_ColorMatrices ring are drawn
                ' first, then a second gradient disc inset by one pixel (at 2,2 and 19 wide)
                ' inside the ring.
                Case True
                    .DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                    DrawControlGradient(sender, e, "FillEllipse", 1, 1, 21, 21, BackColorA, LinearGradientMode.ForwardDiagonal, False)
                    .DrawEllipse(XI_ColorMatrices, 1, 1, 21, 21)
                    DrawControlGradient(sender, e, "FillEllipse", 2, 2, 19, 19, BackColorA, LinearGradientMode.ForwardDiagonal, False)
            End Select

            ' The same character is drawn twice, 4 pixels apart, at ControlFontTop in the
            ' head-text colour.
            .DrawString(Chr(139), ControlFontSize, XI_ColorHeadText.Brush, 5, ControlFontTop)
            .DrawString(Chr(139), ControlFontSize, XI_ColorHeadText.Brush, 9, ControlFontTop)
            ' BackColorA only borrows one of the two pens, so only BackColorB, which this method
            ' created, is disposed.
            If BackColorB IsNot Nothing Then BackColorB.Dispose()
        End With
    End Sub
    ''' <summary>
    ''' BralerioConPaeB shares the hover tracking of BralerioConPaeA through MouseSlide, so only one
    ''' of the two can hold MouseSlideName at a time.
    ''' </summary>
    Private Sub BralerioConPaeB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeB.MouseLeave
        On Error Resume Next
        MouseSlide(sender, True)
    End Sub

    Private Sub BralerioConPaeB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioConPaeB.MouseMove
        On Error Resume Next
        MouseSlide(sender, False)
    End Sub
End Class
