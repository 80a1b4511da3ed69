Imports System.Runtime.InteropServices
Imports System.IO
Imports DrareLor


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs a one-shot registration check: the timer disables itself first, so each enable gives a
    ''' single pass. A match in the downloaded list shows a balloon tip and the About dialog and
    ''' stops there. Otherwise, a StumbleBassy of 0 from XI_Acrobatic also brings up the About
    ''' dialog.
    ''' </summary>
    Private Sub TmAcrobatic_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmAcrobatic.Tick

        On Error Resume Next

        TmAcrobatic.Enabled = False
        ' SecureStock gives "-##-" only when South appears on a Stock= line of the downloaded
        ' list. Every other outcome, including no file at all, gives "N/A", so this case is
        ' skipped.
        Select Case SecureStock(South)

            Case "-##-"

                Application.DoEvents()
                TrayIcon.BalloonTipTitle = "Invalid Registration Code..."
                TrayIcon.BalloonTipIcon = ToolTipIcon.Info
                TrayIcon.BalloonTipText = vbCrLf & "The Registration Code you have entered is blacklisted!" & vbCrLf & "If you have bought this product then please contact us..." & vbCrLf & vbCrLf & "Click here to visit BeldaNix download page!"
                TrayIcon.ShowBalloonTip(10000)
                Application.DoEvents()
                About.Dispose()
                About.ShowDialog()
                Return

        End Select

        ' StumbleBassy is 0 whenever XI_Acrobatic could not validate South, including when the
        ' license file is missing or empty.
        Select Case StumbleBassy

            Case 0

                About.Dispose()
                About.ShowDialog()

        End Select

    End Sub

    ''' <summary>
    ''' Reads license.dat from the user's Documents folder, decodes the second field of each
    ''' non-empty line into South, then validates South with WakeStumble. The first character of a
    ''' valid code sets the tier in StumbleBassy and the label in XI_61BC1, and StylePushBassy then
    ''' applies that tier to the menu items. Because every non-empty line overwrites South, the last
    ''' such line wins.
    ''' </summary>
    Public Sub XI_Acrobatic()

        ' This is used as a Case value below, so Case XI_System matches when the file exists.
        Dim XI_System As Boolean = True

        On Error Resume Next

        Dim XI_FilePath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\Nordic BeldaNix Software\XIListView\license.dat"
        Dim XI_FileExist As Boolean = File.Exists(XI_FilePath)
        Dim XIListFile As String
        Dim XIListString() As String
        Select Case XI_FileExist

            ' A missing file leaves South as it was, so validation below runs on whatever value
            ' South already held.
            Case False

            Case XI_System
                Dim XIList As String = ""
                ' FreeFile returns an Integer, which is held here as a String and converted back
                ' by FileOpen, EOF, LineInput and FileClose. The Select Case that follows has only
                ' Case Else, so its body always runs.
                XIListFile = FreeFile()
                FileOpen(XIListFile, XI_FilePath, OpenMode.Input)

                Select Case XIListFile

                    Case Else

                        'While Application is started
                        Do While Not EOF(XIListFile)
                            'Read file line by line
                            XIList = LineInput(XIListFile)
                            Select Case XIList

                                Case "" : Continue Do

                                Case Else
                                    ' A line without the separator has no element 1. Under On
                                    ' Error Resume Next that error skips the assignment, and South
                                    ' keeps its previous value.
                                    XIListString = Split(XIList, "€£$@£")
                                    South = SecureBridge(XIListString(1))

                            End Select
                        Loop
                End Select
                'Close File
                FileClose(XIListFile)

        End Select

        ' WakeStumble returns its argument unchanged only when it matches a generated code. It
        ' returns "" on no match and "0" for empty input, so both of those fall to Case Else.
        Select Case WakeStumble(South)

            Case Is = South
                ' Only the first character matters. "D" gives the "Bas" tier 1, while "T", "U",
                ' "R" and "W" give "Pro" tiers 2 to 5.
                Select Case Strings.Left(South, 1)

                    Case "D"
                        XI_61BC1 = "Bas"
                        StumbleBassy = 1
                    Case "T"
                        XI_61BC1 = "Pro"
                        StumbleBassy = 2
                    Case "U"
                        XI_61BC1 = "Pro"
                        StumbleBassy = 3
                    Case "R"
                        XI_61BC1 = "Pro"
                        StumbleBassy = 4
                    Case "W"
                        XI_61BC1 = "Pro"
                        StumbleBassy = 5
                    ' Any other leading character of a validated code still counts as "Pro", with
                    ' tier 6.
                    Case Else
                        XI_61BC1 = "Pro"
                        StumbleBassy = 6

                End Select
            Case Else
                StumbleBassy = 0
        End Select
        ' All items are enabled first. StylePushBassy then takes items away according to
        ' StumbleBassy, so the tier limits always win.
        StylePushBassy(True)

    End Sub
    ''' <summary>
    ''' Sets the Enabled state of each of the fourteen T-items from PushBassy, then applies tier
    ''' limits on top. Because the tier step runs second, a call with True still leaves tier 0, 1
    ''' and 2 restrictions in place.
    ''' </summary>
    Public Sub StylePushBassy(ByVal PushBassy As Boolean)

        ' This is used as a Case value, so Case XI_True matches PushBassy = True.
        Dim XI_True As Boolean = True

        On Error Resume Next

        Select Case PushBassy

            Case False
                TAE.Enabled = False
                TBE.Enabled = False
                TCE.Enabled = False
                TDE.Enabled = False
                TEE.Enabled = False
                TFE.Enabled = False
                TLN.Enabled = False
                TGE.Enabled = False
                THE.Enabled = False
                TIE.Enabled = False
                TJE.Enabled = False
                TKE.Enabled = False
                TLE.Enabled = False
                TLM.Enabled = False
            Case XI_True
                TAE.Enabled = True
                TBE.Enabled = True
                TCE.Enabled = True
                TDE.Enabled = True
                TEE.Enabled = True
                TFE.Enabled = True
                TLN.Enabled = True
                TGE.Enabled = True
                THE.Enabled = True
                TIE.Enabled = True
                TJE.Enabled = True
                TKE.Enabled = True
                TLE.Enabled = True
                TLM.Enabled = True

        End Select

        ' Tiers 0 and 2 disable TLN and hide LLV. Tier 1 also disables TAE, TBE and TCE, unchecks
        ' the smooth colour menu item and clears XI_23DS1. Tiers 3 to 6 keep the blanket setting.
        Select Case StumbleBassy

            Case 0
                TLN.Enabled = False
                LLV.Visible = False

            Case 1
                TAE.Enabled = False
                TBE.Enabled = False
                TCE.Enabled = False
                TLN.Enabled = False
                LLV.Visible = False
                SmoothColorMotionToolStripMenuItem.Checked = False
                XI_23DS1 = False

            Case 2
                TLN.Enabled = False
                LLV.Visible = False

            Case 3

            Case 4

            Case 5

            Case 6

        End Select

    End Sub
    ''' <summary>
    ''' When the network is available, refreshes the list file, then scans it for a line of the form
    ''' "Stock=value" whose value equals StockString. For example, with StockString "K1" the line
    ''' "Stock=K1" splits into "Stock" and "K1" and yields "-##-". No return type is declared, so
    ''' the result is an Object holding one of two strings.
    ''' </summary>
    Private Function SecureStock(ByVal StockString As String)

        On Error Resume Next

        Dim CheckFile As String
        Dim CutString() As String
        Dim FirstLine As String
        Dim Read_Configuration As String = "N/A"

        XIStockFile = Path.GetTempPath & "\XC2D31.dat"
        StockOnlineAddress = "http://www.beldanix.example/updates/Stock.txt"
        ' IsAvailable only reports that some network connection exists. The download can still
        ' fail, and TryStockUpdate ignores that failure.
        Select Case My.Computer.Network.IsAvailable

            Case True

                TryStockUpdate()

        End Select
        ' TryStockUpdate deletes the old copy before downloading, so a failed download leaves no
        ' file, and the result is "N/A".
        Select Case File.Exists(XIStockFile)

            Case False
                Return Read_Configuration

        End Select
        ' FreeFile returns an Integer held as a String here. The Select Case has only Case Else,
        ' so its body always runs.
        CheckFile = FreeFile()
        FileOpen(CheckFile, XIStockFile, OpenMode.Input)
        Select Case CheckFile

            Case Else

                Do While Not EOF(CheckFile)
                    ' DoEvents on each line keeps the window responsive, but it lets other event
                    ' handlers run while the file is open.
                    Application.DoEvents()
                    FirstLine = LineInput(CheckFile)
                    ' Split runs before the empty-line test. An empty line yields a one-element
                    ' array, and Continue Do skips it before element 1 is read.
                    CutString = Split(FirstLine, "=")
                    Select Case FirstLine

                        Case "" : Continue Do

                        Case Else

                            Select Case CutString(0)

                                Case "Stock"

                                    ' Only the text between the first and second "=" is compared.
                                    ' Any further "=" parts are ignored.
                                    Select Case CutString(1)

                                        Case StockString
                                            Read_Configuration = "-##-"
                                            Exit Do
                                    End Select
                            End Select
                    End Select
                Loop
        End Select
        FileClose(CheckFile)
        Return Read_Configuration

    End Function
    ''' <summary>
    ''' Replaces the local list with a fresh download. Any exception, from the delete or the
    ''' download, is swallowed, so callers learn of failure only through File.Exists.
    ''' </summary>
    Private Sub TryStockUpdate()

        Try

            If File.Exists(XIStockFile) Then File.Delete(XIStockFile)
            Application.DoEvents()
            My.Computer.Network.DownloadFile(StockOnlineAddress, XIStockFile)
            Application.DoEvents()

        Catch Withered As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Searches for a generated code equal to Santana by stepping Captin from 101000 to 105000,
    ''' which is at most 4001 tries. Each try builds a numeric value from Captin alone, takes its
    ''' first ten digits, and interleaves three digit groups with three characters taken from the
    ''' cycling Cactus. It returns the match, "" when nothing matches, or "0" for empty input.
    ''' Results depend on the order of tries, because Cactus advances once per try.
    ''' </summary>
    Private Function WakeStumble(ByVal Santana As String)

        On Error Resume Next

        Dim Grream As String = "0" 'dont touch
        Dim Parts, Captin As Long
        Dim Cactus As Integer = 66
        Dim Take As String = "0"
        Dim Accept As Integer = 0
        Dim Führer, Stealer, Final As Long

        StumbleGreece = ""
        Captin = 101000
        Do
            ' Cactus is incremented before the check, so it runs 67 to 88, is reset to 66 at 89,
            ' and then continues upward from there.
            Cactus = Cactus + 1
            Select Case (Cactus Mod 89)
                Case 0
                    Cactus = 66

            End Select
            ' The "/" is floating-point division, and the Double result is rounded back into the
            ' Long Parts. Strings.Left then converts Parts to its decimal digits.
            Parts = 1078 * Captin / 8 * Captin * 59
            Grream = Strings.Left(Parts, 10)
            Select Case Len(Grream) 'dont touch

                Case 10 'dont touch

                    ' With ten digits "1234567890", the groups are "1234", "5678" and "7890", so
                    ' digits 7 and 8 appear twice. Each group passes through a Long, so a leading
                    ' zero is dropped, and "0123" becomes "123".
                    Führer = Strings.Left(Grream, 4)
                    Stealer = Mid(Grream, 5, 4)
                    Final = Strings.Right(Grream, 4)
                    Grream = Chr(Cactus) & Führer & "" & Chr(Cactus - 1) & Stealer & "" & Chr(Cactus + 1) & Final
                    Select Case Santana

                        Case Grream
                            StumbleGreece = Grream
                            Exit Do
                    End Select

            End Select

            Captin = Captin + 1
            If Captin > 105000 Then Exit Do

        Loop
        ' Empty input gets "0", so the caller's comparison with South ("") fails and the tier
        ' becomes 0.
        Select Case Santana

            Case ""

                StumbleGreece = "0"

        End Select
        Return StumbleGreece

    End Function
    ''' <summary>
    ''' Shifts each character code by 128: codes below 128 go up and codes above 128 go down. For
    ''' example, "A" (65) becomes 193, and 193 becomes 65 again, so applying it twice restores the
    ''' text under the same code page. A code of exactly 128 matches neither case, so B keeps the
    ''' previous character's result.
    ''' </summary>
    Private Function SecureBridge(ByVal Text As String) As String

        On Error Resume Next

        Dim B As String = ""
        Dim A As Integer

        For A = 1 To Len(Text)
            Select Case Asc(Mid(Text, A, 1))

                Case Is < 128
                    B = Asc(Mid(Text, A, 1)) + 128
                Case Is > 128
                    B = Asc(Mid(Text, A, 1)) - 128
            End Select
            ' The Mid statement rewrites the local copy in place. Text is passed ByVal, so the
            ' caller's string is untouched.
            Mid(Text, A, 1) = Chr(B)
        Next A
        Return Text

    End Function
    ''' <summary>
    ''' Turns on double-buffered user painting and builds the shared pens that the paint and hover
    ''' handlers read, such as QAS, CAA, MBC and BBQ. It then styles the title buttons and the
    ''' panels. It must run before those handlers, which use the pens without creating them.
    ''' </summary>
    Private Sub BeldaNixColor()

        On Error Resume Next

        Me.SetStyle(System.Windows.Forms.ControlStyles.UserPaint, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.DoubleBuffer, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.ResizeRedraw, True)
        Me.SetStyle(System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer, True)

        BBX = New Pen(Color.FromArgb(76, 76, 96))
        BBF = New Pen(Color.FromArgb(96, 96, 116))
        BBQ = New Pen(Color.FromArgb(136, 106, 126))
        QAS = New Pen(Color.FromArgb(66, 66, 86))
        CAA = New Pen(Color.FromArgb(96, 96, 116))

        ' MBC is XI_BX's background lightened by 20 per channel. Color.FromArgb accepts only 0 to
        ' 255, so each channel of XI_BX.BackColor must be at most 235.
        MBC = New Pen(Color.FromArgb(XI_BX.BackColor.R + 20, _
           XI_BX.BackColor.G + 20, XI_BX.BackColor.B + 20))
        COU = New Pen(Color.FromArgb(146, 116, 136))
        AOU = New Pen(Color.FromArgb(126, 140, 126))
        BOU = New Pen(Color.FromArgb(114, 120, 155))
        DOU = New Pen(Color.FromArgb(140, 145, 155))
        ' The menu strip and nine labels share BBF's colour, so changing BBF recolours all of them
        ' together.
        pbMenu.BackColor = BBF.Color
        LAM.BackColor = BBF.Color
        LBM.BackColor = BBF.Color
        LCM.BackColor = BBF.Color
        LDM.BackColor = BBF.Color
        LEM.BackColor = BBF.Color
        LFM.BackColor = BBF.Color
        LGM.BackColor = BBF.Color
        LHM.BackColor = BBF.Color
        LIM.BackColor = BBF.Color

        pbMini.Text = " -"
        pbMax.Text = " ¤"
        pbClose.Text = " x"
        pbMini.Font = XIFontType
        pbMax.Font = XIFontType
        pbClose.Font = XIFontType
        pbMini.BackColor = MBC.Color
        pbMax.BackColor = MBC.Color
        pbClose.BackColor = MBC.Color
        pbMini.ForeColor = System.Drawing.Color.WhiteSmoke
        pbMax.ForeColor = System.Drawing.Color.WhiteSmoke
        pbClose.ForeColor = System.Drawing.Color.WhiteSmoke

        Dim BLE As New Pen(Color.FromArgb(plPreview.BackColor.R + _
                10, plPreview.BackColor.G + 10, plPreview.BackColor.B + 10))

        lThemesBack.Text = Chr(139)
        lThemesNext.Text = Chr(155)

        lStyleBack.Text = Chr(139)
        lStyleNext.Text = Chr(155)

        lOptionBack.Text = Chr(139)
        lOptionNext.Text = Chr(155)

        Dim DLE As New Pen(Color.FromArgb(XI_BX.BackColor.R + _
               10, XI_BX.BackColor.G + 10, XI_BX.BackColor.B + 10))

        pbSearch.Text = "  Go"
        pbSearch.Font = XIFontType

        pbSearch.ForeColor = Color.WhiteSmoke

        pbZavia.Dock = DockStyle.Fill
        pbInfo.Dock = DockStyle.Fill
        pbColors.Dock = DockStyle.Fill

        ' This forces pbBralerio to repaint with the new styles and colours.
        pbBralerio.Invalidate()

    End Sub
    ''' <summary>
    ''' Draws a single vertical separator at x = 0 from y = 4 to 14. The pen is created and disposed
    ''' on every paint.
    ''' </summary>
    Private Sub LBO_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LBO.Paint

        On Error Resume Next

        Dim LBD As New Pen(Color.FromArgb(145, 147, 157))
        e.Graphics.DrawLine(LBD, 0, 4, 0, 14)
        LBD.Dispose()

    End Sub
    Private Sub LDO_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LDO.Paint

        On Error Resume Next

        Dim LBD As New Pen(Color.FromArgb(145, 147, 157))
        e.Graphics.DrawLine(LBD, 0, 4, 0, 14)
        LBD.Dispose()

    End Sub

    Private Sub frmMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        On Error Resume Next

    End Sub

    ''' <summary>
    ''' XIWindows is 1 in the normal state and 2 when maximised. It selects the first flag passed to
    ''' BodyModul, and any other value skips body drawing. The border is drawn at Width - 1 and
    ''' Height - 1 so its right and bottom edges stay inside the client area.
    ''' </summary>
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

        On Error Resume Next

        Select Case XIWindows

            Case 1
                XIListViewGuide.BodyModul(sender, e, True, False, CAA, 5, True, False)
            Case 2
                XIListViewGuide.BodyModul(sender, e, False, False, CAA, 5, True, False)

        End Select

        e.Graphics.DrawRectangle(QAS, 0, 0, sender.Width - 1, sender.Height - 1)

    End Sub
    ''' <summary>
    ''' Opacity drops to almost zero just before minimising. XIWindowState is set to 1 to record the
    ''' minimised state.
    ''' </summary>
    Private Sub pbMini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMini.Click

        On Error Resume Next

        My.Application.DoEvents()
        Opacity = 0.01
        Me.WindowState = FormWindowState.Minimized
        XIWindowState = 1

    End Sub
    ''' <summary>
    ''' The colour is checked first, so a colour that is already correct is not assigned again. Each
    ''' hover handler follows this pattern: MBC is the resting colour and BBQ the hover colour.
    ''' </summary>
    Private Sub pbMini_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMini.MouseLeave

        On Error Resume Next

        Select Case sender.BackColor

            Case MBC.Color : Exit Sub

        End Select
        sender.BackColor = MBC.Color

    End Sub
    ''' <summary>
    ''' MouseMove fires repeatedly while the pointer is inside the button. The early exit means
    ''' BackColor is set only on the first move.
    ''' </summary>
    Private Sub pbMini_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbMini.MouseMove

        On Error Resume Next

        Select Case sender.BackColor

            Case BBQ.Color : Exit Sub

        End Select
        sender.BackColor = BBQ.Color

    End Sub
    Private Sub pbMini_Paint(ByVal sender As Object, _
          ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbMini.Paint

        On Error Resume Next

        XIListViewGuide.FolioGlobe(sender, e, XI_BX, True, Drawing2D.LinearGradientMode.BackwardDiagonal, True)

    End Sub
    Private Sub pbMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMax.Click

        On Error Resume Next

        CheckWindowState()

    End Sub
    ''' <summary>
    ''' Toggles XIWindows between 1 and 2 and resizes the form to match through XI_ZeviaResize.
    ''' Invalidate then makes frmMain_Paint redraw the body with the flag for the new state. Any
    ''' other XIWindows value leaves the window alone.
    ''' </summary>
    Private Sub CheckWindowState()

        On Error Resume Next

        Application.DoEvents()

        Select Case XIWindows

            Case 1
                XIWindows = 2
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Maximized, True, XIOpacity)
                Application.DoEvents()
                Me.Invalidate()

            Case 2
                XIWindows = 1
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Normal, True, XIOpacity)
                Application.DoEvents()
                Me.Invalidate()

        End Select

    End Sub
    Private Sub pbMax_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbMax.MouseLeave

        On Error Resume Next

        Select Case sender.BackColor

            Case MBC.Color : Exit Sub

        End Select
        sender.BackColor = MBC.Color

    End Sub
    Private Sub pbMax_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbMax.MouseMove

        On Error Resume Next

        Select Case sender.BackColor

            Case BBQ.Color : Exit Sub

        End Select
        sender.BackColor = BBQ.Color

    End Sub
    Private Sub pbMax_Paint(ByVal sender As Object, _
          ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbMax.Paint

        On Error Resume Next

        Application.DoEvents()
        XIListViewGuide.FolioGlobe(sender, e, XI_BX, _
                            True, Drawing2D.LinearGradientMode.BackwardDiagonal, True)

    End Sub
    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.Click

        On Error Resume Next

        CloseDown()

    End Sub
    ''' <summary>
    ''' If there are unsaved changes, asks the user to save. Closing stops when a save leaves
    ''' XI_SaveChange still True or when the user cancels, and "No" carries on. The recent list and
    ''' settings are written before the panels are hidden and the tray icon and list views are
    ''' disposed. XI_ZeviaFade then fades the form out.
    ''' </summary>
    Private Sub CloseDown()

        On Error Resume Next

        Select Case XI_SaveChange
            Case True
                XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                ' Ask sets each answer flag separately, and each flag is tested in turn. Only Yes
                ' followed by a successful save, or No, reaches the shutdown steps below.
                Select Case Ask.XI_YESMSG
                    Case 1
                        XISaveFileTry()
                        If XI_SaveChange Then Exit Sub

                End Select
                Select Case Ask.XI_CANMSG
                    Case 1
                        Exit Sub

                End Select
                Select Case Ask.XI_NOMSG
                    Case 1

                End Select

        End Select

        Application.DoEvents()
        ' Both files are written before any list view is disposed, so their contents are still
        ' readable.
        SaveRecent(XI_RecentPath & "Recent.txt")
        Application.DoEvents()
        Application.DoEvents()
        SaveOptions(XI_OptionsPath & "Settings.txt")
        Application.DoEvents()
        Me.Visible = False
        Application.DoEvents()
        plThemes.Visible = False
        plBuild.Visible = False
        plStyle.Visible = False
        plBralerio.Visible = False
        pbPreview.Visible = False
        Application.DoEvents()
        ' Disposing the NotifyIcon removes the tray icon at once, rather than leaving it until the
        ' process exits.
        TrayIcon.Dispose()
        Application.DoEvents()
        XIListViewGuide.Dispose()
        XIListViewSomething.Dispose()
        XIListViewSkins.Dispose()
        XIListViewStyle.Dispose()
        XIListViewRecent.Dispose()
        XIListViewTemplates.Dispose()
        XIListViewFont.Dispose()
        XIListViewText.Dispose()
        XIListViewBuild.Dispose()
        Application.DoEvents()
        XIListViewGuide.XI_ZeviaFade(Me, 0, True, 15)

    End Sub
    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave

        On Error Resume Next

        Select Case sender.BackColor

            Case MBC.Color : Exit Sub

        End Select
        sender.BackColor = MBC.Color

    End Sub
    Private Sub pbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseMove

        On Error Resume Next

        Select Case sender.BackColor

            Case BBQ.Color : Exit Sub

        End Select
        sender.BackColor = BBQ.Color

    End Sub
    Private Sub pbClose_Paint(ByVal sender As Object, _
          ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbClose.Paint

        On Error Resume Next

        XIListViewGuide.FolioGlobe(sender, e, XI_BX, True, Drawing2D.LinearGradientMode.BackwardDiagonal, True)

    End Sub
    ''' <summary>
    ''' Double-clicking the title area performs the same maximise or restore toggle as pbMax. Unlike
    ''' CheckWindowState, it does not call DoEvents or Invalidate afterwards.
    ''' </summary>
    Private Sub XI_AX_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDoubleClick

        On Error Resume Next

        Select Case XIWindows

            Case 1
                XIWindows = 2
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Maximized, True, XIOpacity)

            Case 2
                XIWindows = 1
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Normal, True, XIOpacity)

        End Select

    End Sub
    ''' <summary>
    ''' Uses the same toggle as XI_AX_MouseDoubleClick, so a double-click on either title control
    ''' switches the state the same way.
    ''' </summary>
    Private Sub XI_BX_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseDoubleClick

        On Error Resume Next

        Select Case XIWindows

            Case 1
                XIWindows = 2
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Maximized, True, XIOpacity)

            Case 2
                XIWindows = 1
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Normal, True, XIOpacity)

        End Select
    End Sub

End Class
