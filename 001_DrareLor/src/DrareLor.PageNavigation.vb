' Draws four round navigation buttons, moves a paged row view between pages, and keeps the page
' labels and keyboard focus in step. Each button's Paint handler picks a brighter or normal fill
' by comparing its own Name with MouseSlideName, which the MouseMove, MouseLeave and Click
' handlers update through MouseSlide. Each Click handler then calls one XI_PageGo method. Every
' XI_PageGo method follows the same order: return while CorylusTravel holds "R45SAW-00", close the
' BralerioTeck editor through XI_EditEnd, set PageCurrent and ShowFrom, reload rows with
' GetOrchidRows, clear the selection and report the action to CommandCentral. The rest builds
' label text, maps help codes to messages, and reads UAC policy values from the registry to decide
' whether to set that blocking state.
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Devices
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Paints the button whose Click goes to XI_PageGoBack: a 21-pixel circle inset by 1 pixel,
    ''' with character code 139 drawn at x 7 as its glyph.
    ''' </summary>
    Private Sub BralerioConPaeB_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConPaeB.Paint
        ' Any failing drawing call skips to the next statement, so a bad pen or font leaves part
        ' of the button undrawn instead of raising out of the Paint event.
        On Error Resume Next
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim BralerioConPaeGradient As Pen
        ' The hover colour raises each channel of XI_ColorMarrow by 10, so (200, 100, 50) becomes
        ' (210, 110, 60). A channel above 245 is capped at 255.
        Dim PaeGradientSaw As Pen = New Pen(Color.FromArgb(Math.Min(XI_ColorMarrow.Color.R + 10, 255), Math.Min(XI_ColorMarrow.Color.G + 10, 255), Math.Min(XI_ColorMarrow.Color.B + 10, 255)))

        ' The brighter pen is chosen only while MouseSlideName equals this button's Name; any
        ' other value, including a different button's name, gives the plain XI_ColorMarrow pen.
        Select Case MouseSlideName
            Case CType(sender, Object).Name
                BralerioConPaeGradient = PaeGradientSaw
            Case Else
                BralerioConPaeGradient = XI_ColorMarrow
        End Select

        Select Case XI_ControlFade
            Case False
                ' Both fade settings start with the same XI_ColorTone outline, so the button's
                ' edge looks the same either way.
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                Using FillBrush As Brush = BralerioConPaeGradient.Brush
                    e.Graphics.FillEllipse(FillBrush, 1, 1, 21, 21)
                End Using
            Case 1
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                ' The gradient fill covers the full 21-pixel circle. The second outline and the
                ' 19-pixel fill at offset 2 then leave a 1-pixel ring between the XI_ColorMatrices
                ' border and the inner gradient.
                DrawControlGradient(sender, e, "FillEllipse", 1, 1, 21, 21, BralerioConPaeGradient, LinearGradientMode.ForwardDiagonal, False)
                e.Graphics.DrawEllipse(XI_ColorMatrices, 1, 1, 21, 21)
                DrawControlGradient(sender, e, "FillEllipse", 2, 2, 19, 19, BralerioConPaeGradient, LinearGradientMode.ForwardDiagonal, False)
        End Select
        ' Only the per-paint hover pen is disposed. XI_ColorMarrow is a field reused by every
        ' Paint call, so it stays alive even when it was the pen in use.
        PaeGradientSaw.Dispose()
        Using TextBrush As Brush = XI_ColorHeadText.Brush
            ' ControlFontSize and ControlFontTop are shared by all the buttons, so the glyphs line
            ' up vertically and only their x offsets differ.
            e.Graphics.DrawString(Chr(139), ControlFontSize, TextBrush, 7, ControlFontTop)
        End Using
    End Sub
    ''' <summary>
    ''' Leaving the button passes True to MouseSlide and moving over it passes False. The Click
    ''' handlers also pass True before they navigate.
    ''' </summary>
    Private Sub BralerioConPaeD_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeD.MouseLeave
        On Error Resume Next
        MouseSlide(CType(sender, Object), True)
    End Sub
    Private Sub BralerioConPaeD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioConPaeD.MouseMove
        On Error Resume Next
        MouseSlide(CType(sender, Object), False)
    End Sub
    ''' <summary>
    ''' Paints the button whose Click goes to XI_PageGoLast. It uses a Vertical outer gradient and a
    ''' BackwardDiagonal inner one, and it draws character code 155 twice, at x 6 and x 10, so the
    ''' two copies overlap 4 pixels apart.
    ''' </summary>
    Private Sub BralerioConPaeD_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConPaeD.Paint
        On Error Resume Next
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim BralerioConPaeGradient As Pen
        Dim PaeGradientSaw As Pen = New Pen(Color.FromArgb(Math.Min(XI_ColorMarrow.Color.R + 10, 255), Math.Min(XI_ColorMarrow.Color.G + 10, 255), Math.Min(XI_ColorMarrow.Color.B + 10, 255)))

        Select Case MouseSlideName
            Case CType(sender, Object).Name
                BralerioConPaeGradient = PaeGradientSaw
            Case Else
                BralerioConPaeGradient = XI_ColorMarrow
        End Select

        Select Case XI_ControlFade
            Case False
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                Using FillBrush As Brush = BralerioConPaeGradient.Brush
                    e.Graphics.FillEllipse(FillBrush, 1, 1, 21, 21)
                End Using
            Case 1
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                DrawControlGradient(sender, e, "FillEllipse", 1, 1, 21, 21, BralerioConPaeGradient, LinearGradientMode.Vertical, False)
                e.Graphics.DrawEllipse(XI_ColorMatrices, 1, 1, 21, 21)
                DrawControlGradient(sender, e, "FillEllipse", 2, 2, 19, 19, BralerioConPaeGradient, LinearGradientMode.BackwardDiagonal, False)
        End Select
        PaeGradientSaw.Dispose()
        Using TextBrush As Brush = XI_ColorHeadText.Brush
            e.Graphics.DrawString(Chr(155), ControlFontSize, TextBrush, 6, ControlFontTop)
            e.Graphics.DrawString(Chr(155), ControlFontSize, TextBrush, 10, ControlFontTop)
        End Using
    End Sub
    Private Sub BralerioConPaeC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeC.MouseLeave
        On Error Resume Next
        MouseSlide(CType(sender, Object), True)
    End Sub
    Private Sub BralerioConPaeC_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BralerioConPaeC.MouseMove
        On Error Resume Next
        MouseSlide(CType(sender, Object), False)
    End Sub
    ''' <summary>
    ''' Paints the button whose Click goes to XI_PageGoNext. It draws the same way as the last-page
    ''' button but with a single character 155 at x 8.
    ''' </summary>
    Private Sub BralerioConPaeC_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioConPaeC.Paint
        On Error Resume Next
        e.Graphics.SmoothingMode = SmoothingMode.HighQuality
        Dim BralerioConPaeGradient As Pen
        Dim PaeGradientSaw As Pen = New Pen(Color.FromArgb(Math.Min(XI_ColorMarrow.Color.R + 10, 255), Math.Min(XI_ColorMarrow.Color.G + 10, 255), Math.Min(XI_ColorMarrow.Color.B + 10, 255)))

        Select Case MouseSlideName
            Case CType(sender, Object).Name
                BralerioConPaeGradient = PaeGradientSaw
            Case Else
                BralerioConPaeGradient = XI_ColorMarrow
        End Select

        Select Case XI_ControlFade
            Case False
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                Using FillBrush As Brush = BralerioConPaeGradient.Brush
                    e.Graphics.FillEllipse(FillBrush, 1, 1, 21, 21)
                End Using
            Case 1
                e.Graphics.DrawEllipse(XI_ColorTone, 1, 1, 21, 21)
                DrawControlGradient(sender, e, "FillEllipse", 1, 1, 21, 21, BralerioConPaeGradient, LinearGradientMode.Vertical, False)
                e.Graphics.DrawEllipse(XI_ColorMatrices, 1, 1, 21, 21)
                DrawControlGradient(sender, e, "FillEllipse", 2, 2, 19, 19, BralerioConPaeGradient, LinearGradientMode.BackwardDiagonal, False)
        End Select
        PaeGradientSaw.Dispose()
        Using TextBrush As Brush = XI_ColorHeadText.Brush
            e.Graphics.DrawString(Chr(155), ControlFontSize, TextBrush, 8, ControlFontTop)
        End Using
    End Sub
    Private Sub BralerioConPaeB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeB.Click
        On Error Resume Next
        ' MouseSlide runs before the page changes, which resets the hover state the same way
        ' MouseLeave does.
        MouseSlide(CType(sender, Object), True)
        XI_PageGoBack()
    End Sub
    Private Sub BralerioConPaeC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeC.Click
        On Error Resume Next
        MouseSlide(CType(sender, Object), True)
        XI_PageGoNext()
    End Sub
    ''' <summary>
    ''' BralerioConPaeA has only a Click handler here. It goes to the first page.
    ''' </summary>
    Private Sub BralerioConPaeA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeA.Click
        On Error Resume Next
        MouseSlide(CType(sender, Object), True)
        XI_PageGoFirst()
    End Sub
    Private Sub BralerioConPaeD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioConPaeD.Click
        On Error Resume Next
        MouseSlide(CType(sender, Object), True)
        XI_PageGoLast()
    End Sub
    ''' <summary>
    ''' Page is one-based. With PageCount 5, Page 0 goes to XI_PageGoFirst, Page 7 goes to
    ''' XI_PageGoLast, and Page 3 sets PageCurrent to 2 and ShowFrom to 20 when XI_RowsShows is 10.
    ''' Page 0 while already on the first page changes nothing, because XI_PageGoFirst returns
    ''' early.
    ''' </summary>
    Public Sub XI_PageGoTo(ByVal Page As Integer)
        On Error Resume Next
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        ' The editor is hidden and XI_EditEnd is called before PageCurrent changes, so an open
        ' edit ends while the old page's rows are still loaded.
        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
                XI_EditEnd()
        End Select
        ' Out-of-range requests are handed to the first or last page method and return here, so
        ' the reset below runs only for a page from 1 to PageCount.
        Select Case Page
            Case Is < 1
                XI_PageGoFirst()
                Exit Sub
            Case Is > PageCount
                XI_PageGoLast()
                Exit Sub
        End Select
        ' Both selection markers are reset to -1 so that no row index from the old page carries
        ' over. GetPageInfo shows -1 as "c?".
        RowSelected = -1
        SelectedIndex = -1
        PageCurrent = Page - 1
        ' ShowFrom is the zero-based index of the first row on the page. With 10 rows per page,
        ' page index 2 starts at row 20.
        ShowFrom = XI_RowsShows * PageCurrent
        ' PageShift grows by exactly one page of rows here, however far the jump goes.
        PageShift = PageShift + XI_RowsShows
        GetOrchidRows()
        ' Both branches call XI_DeSelect(True), so the result is the same whether or not the
        ' reloaded page has rows.
        Select Case DrawRowsCount
            Case 0
                XI_DeSelect(True)
            Case Else
                XI_DeSelect(True)
        End Select
        ' CommandCentral is told only after the rows have been reloaded. The early exits above
        ' skip this notification.
        CommandCentral("XIPageGoTo", "")
    End Sub
    Public Sub XI_PageGoBack()
        On Error Resume Next
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
                XI_EditEnd()
        End Select
        ' PageCurrent is zero-based, so 0 is the first page and there is nothing before it. The
        ' method returns without clearing the selection or notifying.
        Select Case PageCurrent
            Case 0
                Exit Sub
        End Select
        RowSelected = -1
        SelectedIndex = -1
        PageCurrent = PageCurrent - 1
        ShowFrom = XI_RowsShows * PageCurrent
        PageShift = PageShift - XI_RowsShows
        GetOrchidRows()
        Select Case DrawRowsCount
            Case 0
                XI_DeSelect(True)
            Case Else
                XI_DeSelect(True)
        End Select
        CommandCentral("XIPageGoBack", "")
    End Sub
    Public Sub XI_PageGoFirst()
        On Error Resume Next
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
                XI_EditEnd()
        End Select
        ' A request while already on the first page does nothing, not even the CommandCentral
        ' call.
        Select Case PageCurrent
            Case 0
                Exit Sub
        End Select
        RowSelected = -1
        SelectedIndex = -1
        PageCurrent = 0
        ShowFrom = XI_RowsShows * PageCurrent
        ' PageShift drops by one page of rows even when the jump is from page 5 back to page 1.
        PageShift = PageShift - XI_RowsShows
        GetOrchidRows()
        Select Case DrawRowsCount
            Case 0
                XI_DeSelect(True)
            Case Else
                XI_DeSelect(True)
        End Select
        CommandCentral("XIPageGoFirst", "")
    End Sub
    Public Sub XI_PageGoNext()
        On Error Resume Next
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
                XI_EditEnd()
        End Select
        ' Pages run from 0 to PageCount - 1. With PageCount 5, PageCurrent 4 exceeds 3 and
        ' returns, while PageCurrent 3 moves to 4. With PageCount 0 the bound is -2, so an empty
        ' view never moves.
        Select Case PageCurrent
            Case Is > PageCount - 2
                Exit Sub
        End Select
        RowSelected = -1
        SelectedIndex = -1
        PageCurrent = PageCurrent + 1
        ShowFrom = XI_RowsShows * PageCurrent
        PageShift = PageShift + XI_RowsShows
        GetOrchidRows()
        Select Case DrawRowsCount
            Case 0
                XI_DeSelect(True)
            Case Else
                XI_DeSelect(True)
        End Select
        CommandCentral("XIPageGoNext", "")
    End Sub
    Public Sub XI_PageGoLast()
        On Error Resume Next
        Select Case CorylusTravel
            Case "R45SAW-00"
                Exit Sub
        End Select
        Select Case BralerioTeck.Visible
            Case True
                BralerioTeck.Visible = False
                XI_EditEnd()
        End Select
        ' This uses the same bound as XI_PageGoNext, so it does nothing on the last page or when
        ' there is at most one page. Otherwise it jumps straight to index PageCount - 1.
        Select Case PageCurrent
            Case Is > PageCount - 2
                Exit Sub
        End Select
        RowSelected = -1
        SelectedIndex = -1
        PageCurrent = PageCount - 1
        ShowFrom = XI_RowsShows * PageCurrent
        PageShift = PageShift + XI_RowsShows
        GetOrchidRows()
        Select Case DrawRowsCount
            Case 0
                XI_DeSelect(True)
            Case Else
                XI_DeSelect(True)
        End Select
        CommandCentral("XIPageGoLast", "")
    End Sub
    ''' <summary>
    ''' Builds the four info labels from the current paging fields and mirrors the values into the
    ''' public XI_ properties. With XI_RowsShows 10 and ShowFrom 20, the range label reads "s21/30".
    ''' </summary>
    Private Sub GetPageInfo()
        On Error Resume Next
        Select Case ShowFrom
            Case 0
                ' At ShowFrom 0 the text "s1/" plus XI_RowsShows matches what the general formula
                ' below would give.
                BralerioConInoA.Text = "s1" & "/" & XI_RowsShows
            Case Else
                BralerioConInoA.Text = "s" & ShowFrom + 1 & "/" & ShowFrom + XI_RowsShows
        End Select
        XI_ShowingFrom = ShowFrom + 1
        ' XI_ShowingTo is always ShowFrom plus a full page. It is not limited by RowsCount, so a
        ' short last page still reports the full range.
        XI_ShowingTo = ShowFrom + XI_RowsShows
        ' Both -1 and 0 display as "?". Any other value is offset by ShowFrom, so RowSelected 3
        ' with ShowFrom 20 shows "c23" and sets XI_RowSelected to 23.
        Select Case RowSelected
            Case -1
                BralerioConInoB.Text = "c?"
                XI_RowSelected = "?"
            Case 0
                BralerioConInoB.Text = "c?"
                XI_RowSelected = "?"
            Case Else
                BralerioConInoB.Text = "c" & RowSelected + ShowFrom
                XI_RowSelected = RowSelected + ShowFrom
        End Select
        ' With no pages the label is "p0/0". Otherwise the zero-based PageCurrent is shown
        ' one-based, so index 2 of 5 gives "p3/5".
        Select Case PageCount
            Case 0
                BralerioConInoD.Text = "p0/0"
                XI_PageCurrent = 0
            Case Else
                BralerioConInoD.Text = "p" & PageCurrent + 1 & "/" & PageCount
                XI_PageCurrent = PageCurrent + 1
        End Select
        ' RowsCount is refreshed from RowOrchid here, so the "e" label and XI_RowsCount reflect
        ' the row list at the moment GetPageInfo runs.
        RowsCount = RowOrchid.Count
        BralerioConInoC.Text = "e" & RowsCount
        XI_RowsCount = RowsCount
        XI_PageCount = PageCount
    End Sub
    ''' <summary>
    ''' Focus is never taken while the editor is visible. On the first focus, a 10 ms timer is
    ''' started to move focus to BralerioItems. A second focus event while the timer is still running
    ''' moves it at once.
    ''' </summary>
    Private Sub BralerioForceFocus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles BralerioForceFocus.GotFocus
        On Error Resume Next
        Select Case BralerioTeck.Visible
            Case True
                Exit Sub
        End Select
        Select Case TmFocus.Enabled
            Case False
                TmFocus.Interval = 10
                TmFocus.Enabled = True
            Case True
                BralerioItems.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' The timer disables itself on its first tick, so each start from the GotFocus handler gives a
    ''' single focus attempt. Focus moves only when XI_FocusForce is True and the editor is hidden.
    ''' </summary>
    Private Sub TmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmFocus.Tick
        On Error Resume Next
        TmFocus.Enabled = False
        Select Case BralerioTeck.Visible
            Case True
                Exit Sub
        End Select
        Select Case XI_FocusForce
            Case True
                BralerioItems.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' For "R45SAW-01" it turns off the colour effect, zeroes the arena block and burst values, and
    ''' switches any of the sixteen listed draw modes to "CoolCube". Other draw modes, and every
    ''' other XI_Disclude value, leave the settings as they are.
    ''' </summary>
    Private Sub XI_VariousGraphics()
        On Error Resume Next
        Select Case XI_Disclude
            Case "Q71SAW-03"
                Exit Sub
            Case "R45SAW-01"
                XI_ColorEffect = False
                XI_ArenaBlockView = 0
                XI_ArenaBlockIndex = 0
                XI_ColorBurst = 0
                Select Case XI_DrawMode
                    Case "ShadeCube"
                        XI_DrawMode = "CoolCube"
                    Case "ShadeGrid"
                        XI_DrawMode = "CoolCube"
                    Case "CaseyWaves"
                        XI_DrawMode = "CoolCube"
                    Case "CaseyReas"
                        XI_DrawMode = "CoolCube"
                    Case "CaseyGrid"
                        XI_DrawMode = "CoolCube"
                    Case "BreakWaves"
                        XI_DrawMode = "CoolCube"
                    Case "TopicsWaves"
                        XI_DrawMode = "CoolCube"
                    Case "CoolWaves"
                        XI_DrawMode = "CoolCube"
                    Case "GridWaves"
                        XI_DrawMode = "CoolCube"
                    Case "AreaJazz"
                        XI_DrawMode = "CoolCube"
                    Case "AreaSoul"
                        XI_DrawMode = "CoolCube"
                    Case "AreaClub"
                        XI_DrawMode = "CoolCube"
                    Case "QuotePush"
                        XI_DrawMode = "CoolCube"
                    Case "QuoteShock"
                        XI_DrawMode = "CoolCube"
                    Case "SoftWaves"
                        XI_DrawMode = "CoolCube"
                    Case "WaveChaos"
                        XI_DrawMode = "CoolCube"
                End Select
            Case "R45SAW-02"
                Exit Sub
            Case "R45SAW-03"
                Exit Sub
            Case "R45SAW-04"
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Shifts each character code across 128: codes below 128 gain 128 and codes above it lose 128.
    ''' For example, "A" at 65 becomes 193, and 193 becomes 65 again. Mid$ writes into the local
    ''' copy of Text, which is returned.
    ''' </summary>
    Private Function SecureBridge(ByVal Text As String) As String
        Dim LetterSecure As String = ""
        On Error Resume Next
        For Z = 1 To Len(Text)
            Select Case Asc(Mid$(Text, Z, 1))
                Case Is < 128
                    LetterSecure = Asc(Mid$(Text, Z, 1)) + 128
                Case Is > 128
                    LetterSecure = Asc(Mid$(Text, Z, 1)) - 128
            End Select
            Mid$(Text, Z, 1) = Chr(LetterSecure)
        Next Z
        SecureBridge = Text
    End Function
    ''' <summary>
    ''' Without an As clause the function returns Object. Any code not listed returns "N/A", and
    ''' "A3E5" and "Q7E5" give the same purchase message.
    ''' </summary>
    Private Function RastaHelp(ByVal Code As String)
        Dim TravellerHelp As String = "N/A"
        On Error Resume Next
        Select Case Code
            Case "A3E5"
                TravellerHelp = "Please buy this product for future use..."
            Case "X001"
                TravellerHelp = "This license will continue in Standard Edition - Single-User License mode..."
            Case "X002"
                TravellerHelp = "This license will continue in Professional Edition - Single-User License mode..."
            Case "X003"
                TravellerHelp = "This license will continue in Professional Edition - Development License Limit mode..."
            Case "X004"
                TravellerHelp = "This license will continue in Professional Edition - Development License Unlimited..."
            Case "Q7E5"
                TravellerHelp = "Please buy this product for future use..."
        End Select
        RastaHelp = TravellerHelp
    End Function
    Private Sub XI_WinRegistrySecure(ByVal XIGetRegistry As Boolean)
        Dim XISecureLUA As String
        Dim XISecurePromp As String
        Dim XISecureConsmn As String
        Dim XIPromtMessage As String
        Dim XIPromtDialog As String
        Dim XIRegistrySecure As Integer = 0
        On Error Resume Next
        ' Each GetValue call returns "" when the value is absent, and the checks below then return
        ' before any state changes. The method acts only when all three policy values exist.
        XISecureLUA = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", "")
        XISecurePromp = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "PromptOnSecureDesktop", "")
        XISecureConsmn = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "ConsentPromptBehaviorAdmin", "")
        Select Case XISecureLUA
            Case ""
                Exit Sub
        End Select
        Select Case XISecurePromp
            Case ""
                Exit Sub
        End Select
        Select Case XISecureConsmn
            Case ""
                Exit Sub
        End Select
        ' Only a True argument can raise XIRegistrySecure. EnableLUA equal to 1 or
        ' PromptOnSecureDesktop equal to 1 is enough, and with False the method ends without
        ' effect.
        Select Case XIGetRegistry
            Case True
                Select Case XISecureLUA
                    Case 1
                        XIRegistrySecure = 1
                End Select
                Select Case XISecurePromp
                    Case 1
                        XIRegistrySecure = 1
                End Select
                Select Case XISecureConsmn
                    Case 2
                End Select
            Case False
        End Select
        Select Case XIRegistrySecure
            Case 1
                ' With CorylusTravel set to "R45SAW-00", every XI_PageGo method in this class
                ' returns at its first check. The message box follows this assignment, so the
                ' block is already set while the box is open.
                CorylusTravel = "R45SAW-00"
                XIPromtMessage = MsgBox("You're running DrareLor in Development mode and the shared" & vbNewLine _
                & "license key can't be added to the Windows Registry. Please disable the" & vbNewLine _
                & "User Account Control (UAC) in Windows Control Panel and try again." & vbNewLine _
                & vbNewLine _
                & "Access Denied: Can't get access to Windows Registry Entries...", MsgBoxStyle.Exclamation,
                "Account Control (UAC) Access Denied...")
                Select Case XIPromtMessage
                    Case vbYes
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Ends a failed "Q71SAW-03" check in the expired state: stores the "Q7E5" purchase message as
    ''' version info and blocks navigation.
    ''' </summary>
    Private Sub XICorylusCamaro()
        On Error Resume Next
        XI_VersionInfo = RastaHelp("Q7E5")
        CorylusTravel = "R45SAW-00"
    End Sub
End Class
