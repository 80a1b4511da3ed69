' Event handlers and helpers for the list panels of frmMain. Each Show routine swaps one XI list
' view into the plBralerio panel and records it in SharedControl and CurrentListView. The shared
' option Back and Next labels then use SharedControl to page that view. SearchLetter and Alphabet
' move a list view to rows matching a typed letter, searching first from the current page and then
' from page 1. LoadFontOptions and LoadTemplates fill the font and template views, and
' LoadTemplates reads each template's header through TryTemplatesType.
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes a key code, keeps only 65 to 90 (A to Z) plus 197, 198 and 216, and searches column
    ''' XIHeadIndex for that letter. The first search starts at the current page. When it returns 2,
    ''' the search is repeated from page 1, so a letter found only on an earlier page still wraps
    ''' around. Results 0 and 1 just reselect the row the view reports as selected.
    ''' </summary>
    Private Sub SearchLetter(ByVal XIListView As Object, ByVal ButtonCode As Integer, ByVal XIHeadIndex As Integer)
        'XIListView should remain as Object even if it's dim'd as a type.
        On Error Resume Next
        Dim XILetter As String = Chr(ButtonCode)
        Dim XIChoice As Boolean = True

        ' XIChoice starts True and only a listed code clears it. Any other key, for example 48 for
        ' the digit 0, leaves it True, and the routine exits below.
        Select Case ButtonCode
            Case 65 To 90, 197, 198, 216
                XIChoice = False
        End Select

        Select Case XIChoice
            Case True : Exit Sub
        End Select

        With XIListView 'Use this for the entire routine. This prevents from needing a declaration.

            Select Case .XI_PageSearch(XILetter, XIHeadIndex, .XI_PageCurrent, True, True, 1)
                Case 0
                    .XI_RowSelect(.XI_RowSelected)
                Case 1
                    .XI_RowSelect(.XI_RowSelected)
                Case 2

                    Select Case .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False, 1)
                        Case 0
                            ' The search is run again without the last argument before row 1 is
                            ' selected.
                            .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False)
                            'Use these two lines of code to avoid doulbe highlighting, and flahing. This is
                            'A very clean look and it's new to XIPC.
                            .XI_RowSelect(1)
                        Case 1
                            .XI_RowSelect(.XI_RowSelected)
                        Case 2
                            .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False)
                            .XI_RowSelect(1)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Same flow as SearchLetter; the one difference is that the first search, from the current
    ''' page, is called without the sixth argument 1.
    ''' </summary>
    Private Sub Alphabet(ByVal XIListView As Object, ByVal ButtonCode As Integer, ByVal XIHeadIndex As Integer)
        'XIListView should remain as Object even if it's dim'd as a type.
        On Error Resume Next
        Dim XILetter As String = Chr(ButtonCode)
        Dim XIChoice As Boolean = True

        Select Case ButtonCode
            Case 65 To 90, 197, 198, 216
                XIChoice = False
        End Select

        Select Case XIChoice
            Case True : Exit Sub
        End Select

        With XIListView 'Use this for the entire routine. This prevents from needing a declaration.

            Select Case .XI_PageSearch(XILetter, XIHeadIndex, .XI_PageCurrent, True, True)
                Case 0
                    .XI_RowSelect(.XI_RowSelected)
                Case 1
                    .XI_RowSelect(.XI_RowSelected)
                Case 2
                    Select Case .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False, 1)
                        Case 0
                            .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False)
                            'Use these two lines of code to avoid doulbe highlighting, and flahing. This is
                            'A very clean look and it's new to XIPC.
                            .XI_RowSelect(1)
                        Case 1
                            .XI_RowSelect(.XI_RowSelected)
                        Case 2
                            .XI_PageSearch(XILetter, XIHeadIndex, 1, True, False)
                            .XI_RowSelect(1)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Clicking LBV runs hidden commands typed into txtSearch. Each Select is separate, so the text
    ''' is tested three times; any other text does nothing.
    ''' </summary>
    Private Sub LBV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LBV.Click
        On Error Resume Next
        Select Case txtSearch.Text
            Case "xigp"
                Stream.CaptureScreen()
        End Select
        Select Case txtSearch.Text
            Case "xicl"
                CleanLanguagesFiles()
        End Select
        Select Case txtSearch.Text
            ' xigt1 and xigt2 do the same work: the preview heads are created before the preview
            ' rows.
            Case "xigt1"
                XIPreviewHeadsCreate()
                XIPreviewRowsCreate()
                Exit Sub
            Case "xigt2"
                XIPreviewHeadsCreate()
                XIPreviewRowsCreate()
                Exit Sub
        End Select
    End Sub

    Private Sub XI_Elevation_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_Elevation.MouseMove
        On Error Resume Next
    End Sub

    Private Sub XI_Elevation_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles XI_Elevation.Scroll
        On Error Resume Next

        ' The scroll value is used directly as plBuild's height and is also kept in XI_33EV8.
        plBuild.Height = XI_Elevation.Value
        XI_33EV8 = XI_Elevation.Value

    End Sub

    Private Sub LJV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LJV.Click
        On Error Resume Next
        ShowCustomColors()
    End Sub

    Private Sub lThemesBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lThemesBack.Click
        On Error Resume Next
        XIListViewSkins.XI_PageGoBack()
    End Sub

    Private Sub lThemesNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lThemesNext.Click
        On Error Resume Next
        XIListViewSkins.XI_PageGoNext()
    End Sub

    Private Sub lStyleBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lStyleBack.Click
        On Error Resume Next
        XIListViewStyle.XI_PageGoBack()
    End Sub

    Private Sub lStyleNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lStyleNext.Click
        On Error Resume Next
        XIListViewStyle.XI_PageGoNext()
    End Sub

    ''' <summary>
    ''' SharedControl picks which view gets paged. The Show routines in this file set it to 1 to 4;
    ''' a value with no case leaves every view unchanged.
    ''' </summary>
    Private Sub lOptionBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lOptionBack.Click
        On Error Resume Next
        Select Case SharedControl
            Case 1
                XIListViewSomething.XI_PageGoBack()
            Case 2
                XIListViewRecent.XI_PageGoBack()
            Case 3
                XIListViewTemplates.XI_PageGoBack()
            Case 4
                XIListViewFont.XI_PageGoBack()
            Case 5
                XIListViewText.XI_PageGoBack()
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors lOptionBack_Click with the same SharedControl mapping, moving forward instead of
    ''' back.
    ''' </summary>
    Private Sub lOptionNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lOptionNext.Click
        On Error Resume Next
        Select Case SharedControl
            Case 1
                XIListViewSomething.XI_PageGoNext()
            Case 2
                XIListViewRecent.XI_PageGoNext()
            Case 3
                XIListViewTemplates.XI_PageGoNext()
            Case 4
                XIListViewFont.XI_PageGoNext()
            Case 5
                XIListViewText.XI_PageGoNext()
        End Select
    End Sub

    Private Sub LGV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGV.Click
        On Error Resume Next
        ShowRecent()
    End Sub

    ''' <summary>
    ''' Docks XIListViewRecent as the only child of plBralerio. If it is already the first control,
    ''' the routine returns, so repeated clicks don't clear and refocus it.
    ''' </summary>
    Private Sub ShowRecent()
        On Error Resume Next

        Select Case plBralerio.Controls(0).Name
            Case "XIListViewRecent" : Exit Sub
        End Select

        ' Unlike the other Show routines, this view is hidden and reset to row 1 before the swap,
        ' then shown once it is docked.
        XIListViewRecent.Visible = False
        XIListViewRecent.XI_RowSelect(1, True)
        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(XIListViewRecent)
        XIListViewRecent.Dock = DockStyle.Fill
        XIListViewRecent.Visible = True
        XIListViewRecent.TabIndex = 0
        XIListViewRecent.Focus()
        ' SharedControl 2 routes the option Back and Next labels to this view; both fields are set
        ' before XIGetPageInfo runs.
        SharedControl = 2
        CurrentListView = 4

        XIGetPageInfo()
    End Sub

    Private Sub LHV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LHV.Click
        On Error Resume Next
        ShowTemplates()
    End Sub

    ''' <summary>
    ''' Same swap as ShowRecent for the template view, but without resetting its selected row. It
    ''' records SharedControl 3 and CurrentListView 5.
    ''' </summary>
    Private Sub ShowTemplates()
        On Error Resume Next

        Select Case plBralerio.Controls(0).Name
            Case "XIListViewTemplates" : Exit Sub
        End Select

        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(XIListViewTemplates)

        XIListViewTemplates.Dock = DockStyle.Fill
        XIListViewTemplates.Visible = True
        XIListViewTemplates.TabIndex = 0
        XIListViewTemplates.Focus()
        SharedControl = 3
        CurrentListView = 5

        XIGetPageInfo()


    End Sub

    ''' <summary>
    ''' Same swap for XIListViewSomething, recording SharedControl 1 and CurrentListView 2.
    ''' </summary>
    Private Sub ShowBuildOptions()
        On Error Resume Next

        Select Case plBralerio.Controls(0).Name
            Case "XIListViewSomething" : Exit Sub
        End Select

        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(XIListViewSomething)

        XIListViewSomething.Dock = DockStyle.Fill
        XIListViewSomething.Visible = True
        XIListViewSomething.TabIndex = 0
        XIListViewSomething.Focus()
        SharedControl = 1
        CurrentListView = 2

        XIGetPageInfo()
    End Sub

    ''' <summary>
    ''' Same swap for the font view, recording SharedControl 4 and CurrentListView 6.
    ''' </summary>
    Private Sub ShowFontOptions()
        On Error Resume Next

        Select Case plBralerio.Controls(0).Name
            Case "XIListViewFont" : Exit Sub
        End Select

        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(XIListViewFont)

        XIListViewFont.Dock = DockStyle.Fill
        XIListViewFont.Visible = True
        XIListViewFont.TabIndex = 0
        XIListViewFont.Focus()
        SharedControl = 4
        CurrentListView = 6

        XIGetPageInfo()
    End Sub

    ''' <summary>
    ''' Fills the font list with the installed font families. Column 2 of each row is the family
    ''' name, which a double click or Enter hands to SetFont.
    ''' </summary>
    Public Sub LoadFontOptions()
        On Error Resume Next
        Dim fonts As New Drawing.Text.InstalledFontCollection()
        With XIListViewFont
            .XI_RowsClear(False)
            For Each ffam As FontFamily In fonts.Families
                ' Fields are tab separated and the text opens with a tab, so the leading field is
                ' empty and "..." comes next, ahead of the family name.
                .XI_RowsCreate(vbTab & "..." & vbTab & ffam.Name & vbTab & "Windows" & vbTab, "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}{XIB16x16}", 3, "{XITextStyle}", 0, "", False)
            Next
            ' SortOrder.None keeps the order in which the installed font collection lists the
            ' families.
            .XI_RowsBuild(SortOrder.None, 0, True)
        End With
    End Sub

    ''' <summary>
    ''' Reads the header that SaveAsTemplates writes and returns "edition=author=theme=style": the
    ''' edition is "Professional" for 61BC1=Pro and "Standard" otherwise. A file that can't be
    ''' read gives an empty string.
    ''' </summary>
    Public Function TryTemplatesType(ByVal FileName As String) As String
        On Error Resume Next
        Dim Edition As String = "Standard", Author As String = "", Theme As String = "", Style As String = ""
        Dim SplitString() As String
        TryTemplatesType = ""
        For Each sInput As String In File.ReadAllLines(FileName)
            SplitString = Split(sInput, "=")
            Select Case SplitString(0)
                Case "55UG0" : Author = SplitString(1)
                Case "61BC1" : If SplitString(1) = "Pro" Then Edition = "Professional"
                Case "56AS8" : Theme = SplitString(1)
                Case "57AS8" : Style = SplitString(1)
            End Select
        Next
        TryTemplatesType = Edition & "=" & Author & "=" & Theme & "=" & Style
    End Function

    ''' <summary>
    ''' Rebuilds the template view from every *.xi file in XI_TemplatesPath. TryTemplatesType
    ''' supplies each file's header as edition=author=theme=style.
    ''' </summary>
    Public Sub LoadTemplates()
        On Error Resume Next

        ' The template view is made visible again at the end only when it is already in the panel.
        ' Otherwise ShowTemplates sets it visible.
        XIListViewTemplates.Visible = False

        Dim File() As String
        Dim FileName As String
        Dim NamePart() As String
        Dim Item As String
        Dim TemplateType As String

        Dim ImagePath As String = "62, 123, 175"
        Dim ItemsFound As Integer = 0
        Dim SubItems As Integer = 3
        'Preforming our actual task by getting all of the raw data from a system file.
        With XIListViewTemplates
            .XI_RowsClear(False)
            File = Directory.GetFiles(XI_TemplatesPath, "*.xi")

            ' Each row is laid out as theme, style, author, file name, edition and full path,
            ' separated by tabs. For example, Sea.xi with theme Blue, style Flat, author A1 and no
            ' Pro line becomes Blue, Flat, A1, Sea.xi, Standard and its path.
            For Each Item In File
                FileName = Path.GetFileName(Item)
                TemplateType = TryTemplatesType(Item)
                NamePart = Split(TemplateType, "=")

                ' Default.xi is never listed. When StumbleBassy is 1, files whose edition is
                ' Professional are left out as well; with any other value, every remaining file is
                ' listed.
                Select Case FileName
                    Case "Default.xi"
                    Case Else
                        Select Case StumbleBassy
                            Case 1
                                Select Case NamePart(0)
                                    Case "Professional"
                                    Case Else
                                        ItemsFound += 1
                                        .XI_RowsCreate(NamePart(2) & vbTab & NamePart(3) & vbTab & NamePart(1) & vbTab & FileName & vbTab & NamePart(0) & vbTab & Item & vbTab, _
                                                      "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}{XIH16x16}", SubItems, "{XIBold}", 0, "", False)
                                End Select
                            Case Else
                                ItemsFound += 1
                                .XI_RowsCreate(NamePart(2) & vbTab & NamePart(3) & vbTab & NamePart(1) & vbTab & FileName & vbTab & NamePart(0) & vbTab & Item & vbTab, _
                              "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}{XIH16x16}", SubItems, "{XIBold}", 0, "", False)
                        End Select
                End Select
            Next

            ' Rows are built unsorted, in the order Directory.GetFiles returned the paths, and the
            ' page search that follows starts at page 1 with empty search text.
            .XI_RowsBuild(SortOrder.None, 2, True)
            .XI_PageSearch("", 2, 1, True, True, 0)
        End With

        If plBralerio.Controls.Contains(XIListViewTemplates) Then XIListViewTemplates.Visible = True
    End Sub

End Class
