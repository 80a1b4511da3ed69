' Keeps a recent-files list in the collection ColRecent, where each entry is an "=" separated
' record keyed by the path in its third field. LoadRecent reads records from a text file and
' counts them in RecentCount, AddRecent puts new records at the front, and ShowRecent rebuilds the
' recent list view from them. SaveRecent writes the list back only when the collection size no
' longer matches RecentCount. GetRecent opens a chosen entry or drops it when its file is gone. It
' also fills the text-style tag table and shows a question dialog.
Partial Module Stream

    Public Sub LoadTextSection()
        On Error Resume Next
        ' Clearing first keeps repeated calls from duplicating entries; each entry pairs one or
        ' two brace tags with a style name and, optionally, an alignment, all split by "=".
        XITextColl.Clear()
        XITextColl.Add("{XB}=Bold")
        XITextColl.Add("{XB}{XL}=Bold=Left")
        XITextColl.Add("{XB}{XC}=Bold=Center")
        XITextColl.Add("{XB}{XR}=Bold=Right")
        XITextColl.Add("{XI}=Italic")
        XITextColl.Add("{XI}{XL}=Italic=Left")
        XITextColl.Add("{XI}{XC}=Italic=Center")
        XITextColl.Add("{XI}{XR}=Italic=Right")
        XITextColl.Add("{XS}=Strikeout")
        XITextColl.Add("{XS}{XL}=Strikeout=Left")
        XITextColl.Add("{XS}{XC}=Strikeout=Center")
        XITextColl.Add("{XS}{XR}=Strikeout=Right")
        XITextColl.Add("{XU}=Underline")
        XITextColl.Add("{XU}{XL}=Underline=Left")
        XITextColl.Add("{XU}{XC}=Underline=Center")
        XITextColl.Add("{XU}{XR}=Underline=Right")
        XITextColl.Add("{XL}=Ordinary=Left")
        XITextColl.Add("{XC}=Ordinary=Center")
        XITextColl.Add("{XR}=Ordinary=Right")
    End Sub
    Public Sub GetRecent(ByVal FullRecent As String)
        Dim XI_NOTFOUND As Boolean = True
        On Error Resume Next
        Dim TmpArr() As String
        Dim ProjFile As String
        Dim GoodFile As Boolean = False
        ' Only the text before the first "=" is used as the path.
        TmpArr = Split(FullRecent, "=")
        ProjFile = TmpArr(0)
        GoodFile = System.IO.File.Exists(ProjFile)
        Select Case GoodFile
            Case Is = False
                ColRecent.Remove(ProjFile)
                ' Setting RecentCount to -1 makes it differ from any collection count, so the next
                ' SaveRecent writes the file instead of skipping it.
                RecentCount = -1
                ShowRecent()
            ' XI_NOTFOUND holds True, so this branch is the one for a file that exists.
            Case Is = XI_NOTFOUND
                GetProjectFile = ""
                OpenSubType(TmpArr(0), "")
            Case Else
        End Select
    End Sub
    Public Sub ShowRecent()
        Dim XI_FOUND As Boolean = True
        On Error Resume Next
        Dim Cnt As Integer = 0
        Dim Recent As String
        Dim XIArr() As String
        Dim XI_RowSEL As Integer = 0
        Dim BGColor As String
        BGColor = "160, 85, 83"
        ' The selected row is read before the rows are cleared so it can be selected again after
        ' the rebuild.
        XI_RowSEL = frmMain.XIListViewRecent.XI_RowSelected
        With frmMain.XIListViewRecent
            .XI_RowsClear(False)
        End With
        For Each Recent In ColRecent
            Cnt = Cnt + 1
            ' Cnt counts every entry, including ones skipped for a missing file, so at most 30
            ' entries are looked at.
            Select Case Cnt
                Case Is > 30
                    Exit For
            End Select
            ' For a record like "RecentProject=07. mar=C:\...\x.prj=A=B", index 1 is the date, 2
            ' the path, 3 and 4 the last two fields.
            XIArr = Split(Recent, "=")
            With frmMain.XIListViewRecent
                Select Case System.IO.File.Exists(XIArr(2))
                    Case Is = False
                    Case Is = XI_FOUND
                        ' Row columns are date, shortened path, field 4, full path and field 3.
                        .XI_RowsCreate(vbTab & XIArr(1) & vbTab & PathShortener(XIArr(2)) & vbTab & XIArr(4) & vbTab & XIArr(2) & vbTab & XIArr(3), "", "-, -, -", FontStyle.Regular, 1, 0, "FileName", 0, "{XRS}" & "{XIS16x16}", 3, "{XIBold}", 1, "", False)
                    Case Else
                End Select
            End With
        Next Recent
        With frmMain.XIListViewRecent
            .XI_RowsBuild(SortOrder.None, 1, True)
            .XI_FocusForce = True
        End With
        ' Nothing for an Integer is 0, so a selection of 0 is not reapplied.
        Select Case XI_RowSEL
            Case Is = Nothing
            Case Else
                frmMain.XIListViewRecent.XI_RowSelect(XI_RowSEL, True)
        End Select
    End Sub
    Private Function PathShortener(ByVal path As String) As String
        On Error Resume Next
        ' Keeps the drive or leading backslash, the first two folders and the last two segments,
        ' e.g. "C:\Users\me\docs\proj\sub\file.prj" becomes "C:\Users\me\...\sub\file.prj";
        ' shorter paths that do not match come back unchanged.
        If System.Text.RegularExpressions.Regex.IsMatch(path, "^(\w+:|\\)(\\[^\\]+\\[^\\]+\\).*(\\[^\\]+\\[^\\]+)$") Then
            PathShortener = System.Text.RegularExpressions.Regex.Replace(path, "^(\w+:|\\)(\\[^\\]+\\[^\\]+\\).*(\\[^\\]+\\[^\\]+)$", "$1$2...$3")
        Else
            PathShortener = path
        End If
    End Function
    Public Sub AddRecent(ByVal SubType As String)
        On Error Resume Next
        Dim Cnt As Integer = 0
        Dim XI_EXSIT As Boolean = False
        Dim Recent As String
        Dim XIArr() As String
        Dim TmpRec As String
        ' Looks for the path in field 2; when it is already listed, the list is left as it is and
        ' the entry is not moved.
        For Each Recent In ColRecent
            Cnt = Cnt + 1
            XIArr = Split(Recent, "=")
            Select Case XIArr(2)
                Case Is = SubType
                    XI_EXSIT = True
                    Exit For
                Case Else
            End Select
        Next Recent
        Select Case XI_EXSIT
            Case Is = False
                Dim TMPDay As String
                TMPDay = Now.Day
                Dim TmpMonth As String
                TmpMonth = GetMonthName(Now.Month)
                Dim TmpYear As String
                TmpYear = Now.Year
                ' Pads a one-digit day, so 7 becomes "07".
                Select Case Len(TMPDay)
                    Case Is = 1
                        TMPDay = "0" & TMPDay
                End Select
                TmpRec = SubType
                ' The record is keyed by the path and inserted before index 1, so the newest entry
                ' comes first and ShowRecent lists it at the top.
                ColRecent.Add("RecentProject=" & TMPDay & ". " & TmpMonth & "=" & SubType & "=" & GetProjectFile & "=" & XI_69XI0, TmpRec, 1)
                ShowRecent()
            Case Else
        End Select
    End Sub
    Private Function GetMonthName(ByVal MonthNum As Integer)
        On Error Resume Next
        Dim FullName As String = ""
        Dim ShortName As String = ""
        ' Returns a three-letter lowercase name; a number outside 1 to 12 gives an empty string.
        Select Case MonthNum
            Case Is = 1
                FullName = "January" : ShortName = "jan"
            Case Is = 2
                FullName = "February" : ShortName = "feb"
            Case Is = 3
                FullName = "March" : ShortName = "mar"
            Case Is = 4
                FullName = "April" : ShortName = "apr"
            Case Is = 5
                FullName = "May" : ShortName = "may"
            Case Is = 6
                FullName = "June" : ShortName = "jun"
            Case Is = 7
                FullName = "July" : ShortName = "jul"
            Case Is = 8
                FullName = "August" : ShortName = "aug"
            Case Is = 9
                FullName = "September" : ShortName = "sep"
            Case Is = 10
                FullName = "October" : ShortName = "oct"
            Case Is = 11
                FullName = "November" : ShortName = "nov"
            Case Is = 12
                FullName = "December" : ShortName = "dec"
        End Select
        GetMonthName = ShortName
    End Function
    Public Sub LoadRecent(ByVal FileName As String)
        ' The count is reset before the file check, so a missing file leaves RecentCount at 0.
        RecentCount = 0
        Select Case System.IO.File.Exists(FileName)
            Case Is = False
                Exit Sub
            Case Else
        End Select
        Dim fileReader As String = ""
        Try
            Dim sLine As String
            fileReader = FreeFile()
            FileOpen(fileReader, FileName, OpenMode.Input)
            Dim SubType As String
            Dim TmpArr() As String
            With fileReader
                Do While Not EOF(fileReader)
                    sLine = LineInput(fileReader)
                    Select Case sLine
                        Case Is = "" 'skip
                        Case Else
                            ' A line with fewer than three fields, or a path already in the
                            ' collection, raises an error that jumps to Catch and stops reading
                            ' the rest of the file.
                            TmpArr = Split(sLine, "=")
                            SubType = TmpArr(2)
                            Dim GoodFile As Boolean = System.IO.File.Exists(SubType)
                            ' The count rises before Add, so when Add fails on a duplicate path,
                            ' RecentCount ends one above the collection size and the next
                            ' SaveRecent rewrites the file.
                            RecentCount = RecentCount + 1
                            ColRecent.Add(sLine, SubType)
                    End Select
                Loop
            End With
            FileClose(fileReader)
        Catch xLoadRecent As Exception
            If fileReader <> "" Then FileClose(fileReader)
        End Try
        ' Runs even after a read error, showing whatever was loaded.
        ShowRecent()
    End Sub
    Public Sub SaveRecent(ByVal FileName As String)
        On Error Resume Next
        Dim Cnt As Integer = 0
        ' Nothing compares as 0 here, so an empty collection leaves any existing file untouched; a
        ' size equal to RecentCount means nothing was added or removed since loading.
        Select Case ColRecent.Count
            Case Is = Nothing
                Exit Sub
            Case Is = RecentCount
                Exit Sub
            Case Else
        End Select
        Select Case System.IO.File.Exists(FileName)
            Case Is = True
                System.IO.File.Delete(FileName)
            Case Else
        End Select
        Dim fileWriter As String
        fileWriter = FreeFile()
        FileOpen(fileWriter, FileName, OpenMode.Output)
        ' The blank lines written before and after the entries are skipped by LoadRecent.
        Print(fileWriter, vbCrLf)
        Dim Recent As String
        For Each Recent In ColRecent
            Select Case Recent
                Case Is = ""
                Case Else
                    Cnt = Cnt + 1
                    Select Case Cnt
                        ' Entries past the thirtieth are not written, so they are lost on the next
                        ' load.
                        Case Is <= 30
                            Print(fileWriter, Recent & vbCrLf)
                    End Select
            End Select
        Next Recent
        Print(fileWriter, vbCrLf)
        FileClose(fileWriter)
    End Sub
    Public Sub XI_Question(ByVal TITLE As String, ByVal LAMSG As String, ByVal LBMSG As String, ByVal YESPX As String, ByVal NOPX As String, ByVal CANPX As String)
        On Error Resume Next
        ' Ask is disposed before its fields are set, then shown modally, so the call returns only
        ' after the dialog closes.
        Ask.Dispose()
        Ask.XI_TITLE = TITLE
        Ask.XI_LAMSG = LAMSG
        Ask.XI_LBMSG = LBMSG
        Ask.YESMSG.Text = YESPX
        Ask.NOMSG.Text = NOPX
        Ask.CANMSG.Text = CANPX
        Ask.ShowDialog()
    End Sub
End Module
