' Decides which edition the control runs as, keeps the evaluation period, and drives scrolling of
' the item list. XI_Registered cleans a key and has WakeCorylus look for it among generated
' candidates; on a match, SouthCorylus maps the key's first character to an edition code that
' XICorylusCheck applies. Otherwise a key read from a licence file is tried, and failing that the
' evaluation path runs, which checks a start date kept in two marker files. WakeCorylus leaves its
' match in CorylusGreece for SouthCorylus, so it must run first with the same key. XI_Scroll and
' the wheel handler set ScrollUp and start TmScroll, whose ticks move BralerioItems.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Reflection.Emit
Imports System.Security.Cryptography
Imports System.IO
Partial Public Class DrareLor
    Inherits UserControl

#Region "Local Variables"

    '/// License Structure '///
    '/// License Structure '///

#End Region

#Region "Controls"

#End Region

    '/// License Identity Handler ///

    Private Sub XICorylusCheck(ByVal Travel As String)

        ' Errors are skipped, so a failed file call or conversion leaves the variable it was meant
        ' to set unchanged and the next line runs.
        On Error Resume Next

        ' The four paid edition codes set their fields, call XI_Build and return at once, so the
        ' marker files below are only created and checked for the evaluation code and for any
        ' unrecognised code.
        Select Case Travel

            Case "P02SAW-01"

                XI_VersionType = "Standard Edition - Single-User License"

                XI_VersionInfo = RastaHelp("X001")

                XI_Disclude = "R45SAW-01"

                ' XI_BuildStructure and XI_AllowVariableText are 1 only for the two development
                ' codes (-03 and -04); both single-user codes keep them at 0.
                XI_BuildStructure = 0

                XI_AllowVariableText = 0

                XI_Build("CoolCube", 20, 2)

                Exit Sub

            Case "P02SAW-02"

                XI_VersionType = "Professional Edition - Single-User License"

                XI_VersionInfo = RastaHelp("X002")

                XI_Disclude = "R45SAW-02"

                XI_BuildStructure = 0

                XI_AllowVariableText = 0

                XI_Build("CoolCube", 20, 2)

                Exit Sub

            Case "P02SAW-03"

                XI_VersionType = "Professional Edition - Development License Limit"

                XI_VersionInfo = RastaHelp("X003")

                XI_Disclude = "R45SAW-03"

                XI_BuildStructure = 1

                XI_AllowVariableText = 1

                XI_Build("CoolCube", 20, 2)

                Exit Sub

            Case "P02SAW-04"

                XI_VersionType = "Professional Edition - Development License Unlimited"

                XI_VersionInfo = RastaHelp("X004")

                XI_Disclude = "R45SAW-04"

                XI_BuildStructure = 1

                XI_AllowVariableText = 1

                XI_Build("CoolCube", 20, 2)

                Exit Sub

            Case "Q71SAW-03"

                XI_Disclude = "Q71SAW-03"

                XI_VersionType = "Evaluation Edition"

                XI_BuildStructure = 0

                XI_AllowVariableText = 0

            ' Any other code, including an empty string, is handled exactly like the evaluation
            ' code.
            Case Else

                XI_Disclude = "Q71SAW-03"

                XI_VersionType = "Evaluation Edition"

                XI_BuildStructure = 0

                XI_AllowVariableText = 0

        End Select

        Dim CorylusTime As String

        ' Both marker files live in the system directory; the trial passes only while both exist,
        ' hold the same start date and were created on that same day.
        CorylusTime = Environment.SystemDirectory

        Dim CorylusCheck As String

        CorylusCheck = CorylusTime & "\SFR398EC.dll"

        Dim CYLServerCheck As String

        CYLServerCheck = CorylusTime & "\KBR789EO.dll"

        Dim Corylus As Date

        ' An empty string does not convert to a Date, so under On Error Resume Next both dates
        ' keep their default value until a stored date is read from a file.
        Corylus = ""

        Dim CorylusMerge As Date

        CorylusMerge = ""

        Dim _XICorylusCoex As String

        _XICorylusCoex = ""

        XI_Zealand = 0

        ' A missing marker file is created empty here, and the next Select then fills it with the
        ' start date.
        Select Case File.Exists(CorylusCheck)

            Case 0

                File.Create(CorylusCheck).Close()

        End Select

        Select Case File.Exists(CorylusCheck)

            Case 0

                XICorylusCamaro()

                Exit Sub

            Case 1

                ' An empty file is treated as a first run: it gets a blank line, a header line, a
                ' line with the marker text followed by today's date (first ten characters of Now,
                ' passed through SecureBridge) and another blank line.
                Select Case FileLen(CorylusCheck)

                    Case 0

                        Dim _XI_FileHandler As String

                        _XI_FileHandler = FreeFile()

                        FileOpen(CInt(_XI_FileHandler), CorylusCheck, OpenMode.Output)

                        Print(CInt(_XI_FileHandler), vbCrLf)

                        Print(CInt(_XI_FileHandler), "{CFR}" & vbCrLf)

                        Print(CInt(_XI_FileHandler), "@€ASDW" & SecureBridge(Strings.Left(Now, 10)) & vbCrLf)

                        Print(CInt(_XI_FileHandler), vbCrLf)

                        FileClose(CInt(_XI_FileHandler))

                End Select

        End Select

        Select Case File.Exists(CorylusCheck)

            Case 0

                XICorylusCamaro()

                Exit Sub

            Case 1

                Dim _XI_FileHandler As String

                _XI_FileHandler = FreeFile()

                FileOpen(CInt(_XI_FileHandler), CorylusCheck, OpenMode.Input)

                ' Blank lines are skipped; for any other line the text after the marker goes
                ' through SecureBridge into Corylus, so the last marked line in the file wins. A
                ' line without the marker has no element 1, the error is skipped and Corylus keeps
                ' its earlier value.
                Do While Not EOF(CInt(_XI_FileHandler))

                    _XICorylusCoex = LineInput(CInt(_XI_FileHandler))

                    Select Case _XICorylusCoex

                        Case ""

                            Continue Do

                    End Select

                    Dim CorylusMirror() As String

                    CorylusMirror = Split(_XICorylusCoex, "@€ASDW")

                    Corylus = SecureBridge(CorylusMirror(1))

                Loop

                FileClose(CInt(_XI_FileHandler))

        End Select

        ' A date still equal to the default value means no stored date was read, so the trial is
        ' refused through XICorylusCamaro.
        Select Case Corylus

            Case "00:00:00"

                XICorylusCamaro()

                Exit Sub

        End Select

        ' The stored date must equal the first ten characters of the file's creation time as text,
        ' the same slice of a date string that was written on the first run; an empty Case body
        ' lets a match fall through to the next check.
        Select Case Corylus

            Case Strings.Left(File.GetCreationTime(CorylusCheck), 10)

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        ' The second marker file repeats the same create, fill, read and compare steps, with its
        ' own header line and CorylusMerge as the date read back.
        Select Case File.Exists(CYLServerCheck)

            Case 0

                File.Create(CYLServerCheck).Close()

        End Select

        Select Case File.Exists(CYLServerCheck)

            Case 0

                XICorylusCamaro()

                Exit Sub

            Case 1

                Select Case FileLen(CYLServerCheck)

                    Case 0

                        Dim _XI_FileHandler As String

                        _XI_FileHandler = FreeFile()

                        FileOpen(CInt(_XI_FileHandler), CYLServerCheck, OpenMode.Output)

                        Print(CInt(_XI_FileHandler), vbCrLf)

                        Print(CInt(_XI_FileHandler), "{XBR}" & vbCrLf)

                        Print(CInt(_XI_FileHandler), "@€ASDW" & SecureBridge(Strings.Left(Now, 10)) & vbCrLf)

                        Print(CInt(_XI_FileHandler), vbCrLf)

                        FileClose(CInt(_XI_FileHandler))

                End Select

        End Select

        Select Case File.Exists(CYLServerCheck)

            Case 0

                XICorylusCamaro()

                Exit Sub

            Case 1

                Dim _XI_FileHandler As String

                _XI_FileHandler = FreeFile()

                FileOpen(CInt(_XI_FileHandler), CYLServerCheck, OpenMode.Input)

                Do While Not EOF(CInt(_XI_FileHandler))

                    _XICorylusCoex = LineInput(CInt(_XI_FileHandler))

                    Select Case _XICorylusCoex

                        Case ""

                            Continue Do

                    End Select

                    Dim CorylusMirror() As String

                    CorylusMirror = Split(_XICorylusCoex, "@€ASDW")

                    CorylusMerge = SecureBridge(CorylusMirror(1))

                Loop

                FileClose(CInt(_XI_FileHandler))

        End Select

        Select Case CorylusMerge

            Case "00:00:00"

                XICorylusCamaro()

                Exit Sub

        End Select

        Select Case CorylusMerge

            Case Strings.Left(File.GetCreationTime(CYLServerCheck), 10)

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        ' Four cross-checks follow: the two stored dates must match, the two creation dates must
        ' match, and each file's creation date must match the other file's stored date; any
        ' mismatch calls XICorylusCamaro and returns.
        Select Case Corylus

            Case CorylusMerge

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        Select Case Strings.Left(File.GetCreationTime(CorylusCheck), 10)

            Case Strings.Left(File.GetCreationTime(CYLServerCheck), 10)

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        Select Case Strings.Left(File.GetCreationTime(CorylusCheck), 10)

            Case CorylusMerge

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        Select Case Strings.Left(File.GetCreationTime(CYLServerCheck), 10)

            Case Corylus

            Case Else

                XICorylusCamaro()

                Exit Sub

        End Select

        ' The expiry day is one month after the start date, less a day: DateSerial gets month + 1
        ' and day - 1, rolling a month of 13 into January of the next year and a day of 0 back to
        ' the previous month's last day. A start on day 1 of month m expires on the last day of
        ' month m.
        Dim CorylusYear, CorylusMonth, CorylusDay As String

        CorylusYear = CStr(Corylus.Year())

        CorylusMonth = CStr(Corylus.Month())

        CorylusDay = CStr(Corylus.Day() - 1)

        Dim CorylusAlcatraz As String

        CorylusAlcatraz = DateSerial(CorylusYear, CorylusMonth + 1, CorylusDay)

        Dim CorylusAntartica As Date

        CorylusAntartica = CDate(CorylusAlcatraz)

        Dim CorylusExpire As String

        ' CorylusExpire counts whole days from today to the expiry day: zero on that day, negative
        ' once past it.
        CorylusExpire = DateDiff("d", Now.Date, CorylusAntartica.Date)

        ' Only a date strictly after the expiry day counts as expired, so the trial still runs on
        ' the expiry day itself and reports 0 day(s). CorylusTravel ends as R45SAW-00 when expired
        ' and Q71SAW-03 while the trial runs.
        Select Case Now.Date

            Case Is > CorylusAntartica.Date

                XI_VersionInfo = RastaHelp("Q7E5")

                CorylusTravel = "R45SAW-00"

                Invalidate()

            Case Else

                XI_VersionInfo = "Tryout will expire in " & CorylusExpire & " day(s)..."

                CorylusTravel = "Q71SAW-03"

        End Select

    End Sub

    ''' <summary>
    ''' Tries the given key, then the key from the licence file, then falls back to evaluation. The
    ''' first path returns without XI_Redraw, the second redraws with (1, 0) and the fallback with
    ''' (1, 1).
    ''' </summary>
    Public Sub XI_Registered(ByVal XIKey As String)

        On Error Resume Next

        ' Spaces, hyphens and dots are removed so a key typed in separated groups compares with
        ' the unseparated candidates WakeCorylus builds.
        Select Case XIKey.Contains(" ")

            Case True

                XIKey = Replace(XIKey, " ", "")

        End Select

        Select Case XIKey.Contains("-")

            Case True

                XIKey = Replace(XIKey, "-", "")

        End Select

        Select Case XIKey.Contains(".")

            Case True

                XIKey = Replace(XIKey, ".", "")

        End Select

        '/// Phase 1 : Version Identification '///

        Select Case WakeCorylus(XIKey)

            ' WakeCorylus returns the matching candidate, an empty string when none matches, or
            ' "0" for an empty key, so only a key found among the candidates equals the result.
            Case Is = XIKey

                SouthCorylus(XIKey)

                Exit Sub

        End Select

        '''///  Phase 2 : Version Identification '///

        Dim _XIKeyLocale As String

        ' The licence file sits in a fixed subfolder of the user's Personal (Documents) folder; if
        ' it is absent, XIKey keeps the typed value and is checked a second time below.
        _XIKeyLocale = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Nordic BeldaNix Software\XIListView\license.dat"

        Select Case File.Exists(_XIKeyLocale)

            Case 1

                Dim _XICorylusCoex As String

                _XICorylusCoex = ""

                Dim _XIKeyHandler2 As String

                _XIKeyHandler2 = FreeFile()

                FileOpen(CInt(_XIKeyHandler2), _XIKeyLocale, OpenMode.Input)

                ' As with the marker files, blank lines are skipped and the last line holding the
                ' separator sets XIKey after SecureBridge. This value is not stripped of spaces,
                ' hyphens or dots before it is checked.
                Do While Not EOF(CInt(_XIKeyHandler2))

                    _XICorylusCoex = LineInput(CInt(_XIKeyHandler2))

                    Select Case _XICorylusCoex

                        Case ""

                            Continue Do

                    End Select

                    Dim CorylusMerge() As String

                    CorylusMerge = Split(_XICorylusCoex, "€£$@£")

                    XIKey = SecureBridge(CorylusMerge(1))

                Loop

                FileClose(CInt(_XIKeyHandler2))

        End Select

        Select Case XIKey

            Case ""

            Case Else

        End Select

        Select Case WakeCorylus(XIKey)

            Case Is = XIKey

                SouthCorylus(XIKey)

                XI_Redraw(1, 0)

                Exit Sub

        End Select

        ' Neither key matched, so the evaluation code runs, which reads and checks the marker
        ' files and may itself switch CorylusTravel to the expired state.
        WakeAcademic = 0

        CorylusTravel = "Q71SAW-03"

        XI_VersionType = "Evaluation Edition"

        XICorylusCheck("Q71SAW-03")

        ' When XI_Zealand is 1, the evaluation check runs again and the expired message and
        ' R45SAW-00 state are set directly.
        Select Case XI_Zealand

            Case 1

                XICorylusCheck("Q71SAW-03")

                XI_VersionInfo = RastaHelp("Q7E5")

                CorylusTravel = "R45SAW-00"

        End Select

        XI_Redraw(1, 1)

    End Sub

    ''' <summary>
    ''' Accepts only the key left in CorylusGreece by the last WakeCorylus call; any other value
    ''' drops to evaluation and returns before XI_VersionCode is set.
    ''' </summary>
    Private Sub SouthCorylus(ByVal Tolerance As String)

        On Error Resume Next
        '/// License Structure '///

        WakeAcademic = 0

        Select Case Tolerance

            Case Is = CorylusGreece

            Case Else

                XI_VersionType = "Evaluation Edition"

                XICorylusCheck("Q71SAW-03")

                Invalidate()

                Exit Sub

        End Select

        ' The first character picks the edition: D gives the standard single-user code, T the
        ' professional single-user code, U, R and W the limited development code, and any other
        ' character the unlimited development code. An empty key gives an empty first character,
        ' which equals Nothing in a string comparison and selects evaluation.
        Select Case Strings.Left(Tolerance, 1)

            Case Is = Nothing

                XI_VersionType = "Evaluation Edition"

                XICorylusCheck("Q71SAW-03")

                Invalidate()

            Case Is = "D"

                XI_VersionType = "Standard Edition - Single-User License"

                XICorylusCheck("P02SAW-01")

                Invalidate()

            Case Is = "T"

                XI_VersionType = "Professional Edition - Single-User License"

                XICorylusCheck("P02SAW-02")

                Invalidate()

            Case Is = "U"

                XI_VersionType = "Professional Edition - Development License Limit"

                XICorylusCheck("P02SAW-03")

                Invalidate()

            Case Is = "R"

                XI_VersionType = "Professional Edition - Development License Limit"

                XICorylusCheck("P02SAW-03")

                Invalidate()

            Case Is = "W"

                XI_VersionType = "Professional Edition - Development License Limit"

                XICorylusCheck("P02SAW-03")

                Invalidate()

            Case Else

                XI_VersionType = "Professional Edition - Development License Unlimited"

                XICorylusCheck("P02SAW-04")

                Invalidate()

        End Select

        '/// License Structure //////

        XI_VersionCode = CorylusGreece

        '/// License Structure '///

    End Sub

    ''' <summary>
    ''' Recognises a key by generating candidates rather than decoding the input: for each n from
    ''' 101000 to 105000 it builds one string and stops at the first one equal to Santana, storing
    ''' it in CorylusGreece. No return type is declared, so the value comes back as Object.
    ''' </summary>
    Private Function WakeCorylus(ByVal Santana As String)

        On Error Resume Next

        Dim CoexRecov As String

        CoexRecov = "0"

        Dim CoexLon1, CoexLon2 As Long

        CoexLon1 = "0"

        CoexLon2 = "0"

        Dim Coex1 As Integer

        Coex1 = 66

        Dim Coex2 As Integer

        Coex2 = 0

        Dim CoexCheck1 As String

        CoexCheck1 = "0"

        Dim CoexCheck2 As Integer

        CoexCheck2 = 0

        Dim CoexCheck3, CoexCheck4, CoexCheck5 As Long

        CoexCheck3 = 0

        CoexCheck4 = 0

        CoexCheck5 = 0

        CorylusGreece = ""

        CoexLon2 = 101000

        Do

            Coex1 += 1

            ' Coex1 steps by one each pass and wraps from 89 back to 66, so the character codes
            ' used stay in 66..88, with the neighbours one below and one above in 65..89.
            Select Case Coex1 Mod 89

                Case 0

                    Coex1 = 66

            End Select

            ' For every n scanned, the product is roughly 8.1e13 to 8.8e13, so its text has 14
            ' digits and the ten-character slice always has length 10.
            CoexLon1 = CLng((1078 * CoexLon2 / 8) * CoexLon2 * 59)

            CoexRecov = Strings.Left(CoexLon1, 10)

            Select Case Len(CoexRecov)

                Case 10

                    ' The slice is split into digits 1-4, 5-8 and 7-10, so the last two groups
                    ' share digits 7 and 8. CLng drops leading zeros from each group before the
                    ' groups are joined between the three characters.
                    CoexCheck3 = Strings.Left(CoexRecov, 4)

                    CoexCheck4 = Mid(CoexRecov, 5, 4)

                    CoexCheck5 = Strings.Right(CoexRecov, 4)

                    CoexRecov = Chr(Coex1) & CLng(CoexCheck3) & "" & Chr(Coex1 - 1) & CLng(CoexCheck4) & "" & Chr(Coex1 + 1) & CLng(CoexCheck5)

                    Select Case Santana

                        Case Is = CoexRecov

                            CorylusGreece = CoexRecov

                            Exit Do

                    End Select

            End Select

            CoexLon2 += 1

        Loop Until CoexLon2 > 105000

        ' An empty Santana replaces any result with "0", which an empty key cannot equal, so an
        ' empty key never passes the caller's check.
        Select Case Santana

            Case Is = ""

                CorylusGreece = "0"

        End Select

        Return (CorylusGreece)

        '/// License Structure '///

    End Function

    ''' <summary>
    ''' Starts an automatic scroll. AutoTrackIndex is raised and lowered again before any tick runs,
    ''' so TmScroll's first tick sees 0, disables itself and moves the list at most once.
    ''' </summary>
    Public Sub XI_Scroll(ByVal ScrollDown As Boolean)

        On Error Resume Next

        Select Case XI_Scrollable

            Case 0

                Exit Sub

        End Select

        ' A False argument (0) sets ScrollUp to 1; TmFocus is started at 100 ms alongside the 1 ms
        ' TmScroll.
        Select Case ScrollDown

            Case 0

                AutoTrackIndex = 1

                ScrollUp = 1

                TmScroll.Interval = 1

                TmScroll.Enabled = 1

                TmFocus.Interval = 100

                TmFocus.Enabled = 1

                AutoTrackIndex = 0

            Case 1

                AutoTrackIndex = 1

                ScrollUp = 0

                TmScroll.Interval = 1

                TmScroll.Enabled = 1

                TmFocus.Interval = 100

                TmFocus.Enabled = 1

                AutoTrackIndex = 0

        End Select

    End Sub

    ''' <summary>
    ''' Reacts to the wheel over the item panel only when scrolling is enabled and a wheel is
    ''' present.
    ''' </summary>
    Private Sub BralerioItems_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BralerioItems.MouseWheel

        On Error Resume Next

        Select Case XI_Scrollable

            Case 0

                Exit Sub

        End Select

        Select Case My.Computer.Mouse.WheelExists

            Case True

                ' If the item panel has been pushed more than one row down, it is snapped back
                ' under the headers and ScrollIndex is reset, both before and after the scroll
                ' request.
                Select Case Val(BralerioItems.Top)

                    Case Is > Val(XI_DrawHeight)

                        ScrollIndex = 0

                        BralerioItems.Top = BralerioHeads.Height

                End Select

                ' Only a delta of exactly 120 (up) or -120 (down), one standard notch, starts the
                ' timer; any other delta is ignored.
                Select Case e.Delta

                    Case "120"

                        ScrollUp = 1

                        TmScroll.Interval = 1

                        TmScroll.Enabled = 1

                    Case "-120"

                        ScrollUp = 0

                        TmScroll.Interval = 1

                        TmScroll.Enabled = 1

                End Select

                Select Case Val(BralerioItems.Top)

                    Case Is > Val(XI_DrawHeight)

                        ScrollIndex = 0

                        BralerioItems.Top = BralerioHeads.Height

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Each tick may disable the timer and then moves BralerioItems by one step. Disabling TmScroll
    ''' does not end the current tick, so the step below still runs unless an Exit Sub is reached.
    ''' </summary>
    Private Sub TmScroll_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmScroll.Tick

        On Error Resume Next

        Dim ScrollContinue, ScrollArrayBase As Integer

        Dim ScrollArrayTicks As Integer

        Dim ScrollArrayCruise, ScrollArrayArrow As Integer

        Dim ScrollOutCheck As Integer

        ScrollOutCheck = XI_DrawHeight * 3

        ' ScrollArrayCruise is the panel's bottom edge less three rows; once that is above the
        ' control's own height, there is nothing more to reveal downward.
        ScrollArrayCruise = BralerioItems.Height + BralerioItems.Top - ScrollOutCheck

        Call XI_MenuShow(0)


        Select Case ScrollIndex

            Case 0

                CheckFlagHeight()

        End Select

        Select Case ScrollArrayCruise

            Case Is < Val(Height)

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

        End Select

        ' ScrollArray is the number of rows that fit in the control. ScrollArrayBase is the number
        ' of rows already scrolled plus 2, where removing the minus sign from the text turns the
        ' negative row offset of Top into its absolute value.
        ScrollArray = CInt(Math.Round(Height / XI_DrawHeight)) + 0

        ScrollArrayBase = CInt(Math.Round(BralerioItems.Top / XI_DrawHeight))

        ScrollArrayBase = CInt(Replace(ScrollArrayBase, "-", "")) + 2

        ' The timer stops when ScrollArrayBase equals SelectedIndex or is up to five less than it.
        Select Case ScrollArrayBase

            Case Is = SelectedIndex - 0

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

            Case Is = SelectedIndex - 1

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

            Case Is = SelectedIndex - 2

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

            Case Is = SelectedIndex - 3

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

            Case Is = SelectedIndex - 4

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

            Case Is = SelectedIndex - 5

                TmScroll.Enabled = 0

                AutoTrackIndex = 0

        End Select

        Select Case AutoTrackIndex

            Case 0

                TmScroll.Enabled = 0

        End Select

        ' The step grows with how far the list is already scrolled: 0 or 1 rows scrolled moves one
        ' row, 2 moves two, and 3 or more moves three. Fewer than three drawn rows, or a control
        ' under 180 pixels tall, forces one row. Example: Top at -5 rows gives 5, so the step is
        ' three rows and ScrollIndex rises by 3.
        ScrollArrayTicks = CInt(Math.Round(BralerioItems.Top / XI_DrawHeight))

        ScrollArrayTicks = CInt(Replace(ScrollArrayTicks, "-", ""))

        ScrollContinue = 0

        ScrollArrayArrow = XI_DrawHeight

        Select Case DrawRowsCount

            Case Is < 3

                ScrollArrayTicks = 1

        End Select

        Select Case Val(Height)

            Case Is < 180

                ScrollArrayTicks = 1

        End Select

        Select Case ScrollArrayTicks

            Case 0

                ScrollContinue = 1

                ScrollArrayArrow = XI_DrawHeight

            Case 1

                ScrollContinue = 1

                ScrollArrayArrow = XI_DrawHeight

            Case 2

                ScrollContinue = 2

                ScrollArrayArrow = XI_DrawHeight * ScrollContinue

            Case Else

                ScrollContinue = 3

                ScrollArrayArrow = XI_DrawHeight * ScrollContinue

        End Select

        ' Nothing moves while the parent form is minimised, but the timer state set above is kept.
        Select Case ParentForm.WindowState

            Case FormWindowState.Minimized

                Exit Sub

        End Select

        Select Case ScrollUp

            Case 0

                Select Case ScrollArrayCruise

                    Case Is < Val(Height)

                        TmScroll.Enabled = 0

                        AutoTrackIndex = 0

                        Exit Sub

                End Select

                ' Scrolling down also stops once ScrollArrayBase passes the last drawn row index.
                Select Case ScrollArrayBase

                    Case Is > (DrawRowsCount - 1)

                        Exit Sub

                End Select

                Select Case AutoTrackIndex

                    Case 0

                        Select Case BralerioControl.Height

                            Case 0

                                ' With BralerioControl at zero height, one more row is allowed
                                ' before the limit against XI_RowsShows.
                                Select Case Val(ScrollArray + ScrollIndex - 1)

                                    Case Is > Val(XI_RowsShows)

                                        Exit Sub

                                End Select

                            Case Else

                                Select Case Val(ScrollArray + ScrollIndex - 2)

                                    Case Is > Val(XI_RowsShows)

                                        Exit Sub

                                End Select

                        End Select

                    ' During an auto-track the one-row-looser limit is used, and reaching it also
                    ' ends the track.
                    Case 1

                        Select Case Val(ScrollArray + ScrollIndex - 1)

                            Case Is > Val(XI_RowsShows)

                                AutoTrackIndex = 0

                                Exit Sub

                        End Select

                End Select

                ' Top moves by ScrollArrayArrow, which is ScrollContinue rows, while ScrollIndex
                ' moves by ScrollContinue, so the two stay in step.
                With BralerioItems

                    .Top -= ScrollArrayArrow

                    ScrollIndex += ScrollContinue

                End With

            Case 1

                ' Scrolling up stops at ScrollIndex 0; otherwise Top moves down by the step and
                ' ScrollIndex drops by the same count.
                Select Case ScrollIndex

                    Case 0

                        AutoTrackIndex = 0

                        Exit Sub

                End Select

                With BralerioItems

                    .Top += ScrollArrayArrow

                    ScrollIndex -= ScrollContinue

                End With

        End Select

    End Sub

End Class
