' Runs the About and registration window. On load it applies frmMain's theme colors, fills its
' labels with localized text and version details read from frmMain.XIListViewBuild, and fades
' itself in. Most handlers paint or recolor controls through drawing helpers, pens and colors that
' frmMain owns, so frmMain must already be built before this form opens. A key is typed or pasted
' into the four boxes Xa to Xd, and lblReg_Click joins those parts into one uppercase string for
' XI_Registered. XI_Registered checks that string against the keys WakeCorylus generates, writes a
' license file and shows a dialog through the Ask form, and on a match it tears down frmMain and
' ends the process.
Imports System.IO
Public Class About
    ''' <summary>
    ''' Receives the button result of the offline warning boxes shown by the link handlers.
    ''' </summary>
    Private MsgShowText As String

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With On Error Resume Next, a failing step here, such as a missing resource, is skipped
        ' and the remaining steps still run; every handler in this form uses the same pattern.
        On Error Resume Next
        BeldaNixColor()
        ' Styling and captions are set before XI_ZeviaFade is called, so the window becomes
        ' visible with its final colors and text already in place.
        pbIcon.Image = My.Resources.XIA48x48.ToBitmap : LoadBarsInfo() : TopLevel = True : frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, False, 15)
    End Sub
    ''' <summary>
    ''' Fills every caption from the Languages table and from the version fields of
    ''' frmMain.XIListViewBuild. XI_Registered calls it again after a key is accepted, so the
    ''' version lines then reflect the updated build state.
    ''' </summary>
    Private Sub LoadBarsInfo()
        On Error Resume Next
        LAA.Text = Languages.LA_00CA0
        LBA.Text = Languages.LA_00CA1
        LCA.Text = Languages.LA_00CA2
        LDA.Text = Languages.LA_00CA3
        LEA.Text = Languages.LA_00CA4
        LFA.Text = Languages.LA_00CA5

        LAI.Text = Languages.LA_01CA0
        LBI.Text = Languages.LA_01CA1
        LCI.Text = Languages.LA_01CA2
        LDI.Text = Languages.LA_01CA3
        LEI.Text = Languages.LA_01CA4

        lblPurchase.Text = Languages.LA_02CA0
        lblPaste.Text = Languages.LA_02CA1
        lblReg.Text = Languages.LA_02CA2

        ' Appending "" forces string concatenation, so a Nothing value shows as empty text.
        LAX.Text = frmMain.XIListViewBuild.XI_VersionBuild & ""
        LBX.Text = Languages.LA_03CA3 & " " & frmMain.XIListViewBuild.XI_VersionType & ""
        LCX.Text = frmMain.XIListViewBuild.XI_VersionNord & "..."
        LDX.Text = Languages.LA_03CA0 & " " & frmMain.XIListViewBuild.XI_VersionCode & ""
        LEX.Text = frmMain.XIListViewBuild.XI_VersionTech & "."
        ' LFX gets a default caption here, and the two checks below may overwrite it.
        LFX.Text = Languages.LA_03CA1 & "."

        ' The order of the two checks matters. An unregistered build first shows XI_VersionInfo in
        ' LFX, and if that info is exactly the purchase prompt, the second check replaces it with
        ' LA_03CA2. The comparisons are exact and case-sensitive.
        Select Case frmMain.XIListViewBuild.XI_VersionCode
            Case "Not Registered" : LFX.Text = frmMain.XIListViewBuild.XI_VersionInfo
        End Select
        Select Case frmMain.XIListViewBuild.XI_VersionInfo
            Case "Please buy this product for future use..." : LFX.Text = Languages.LA_03CA2
        End Select

    End Sub

#Region "BeldaNix Color..."

    ''' <summary>
    ''' Turns on user painting with double buffering and redraw on resize, so the custom Paint
    ''' handlers below draw without flicker and repaint whenever the size changes. It then copies
    ''' frmMain's theme colors onto the three action labels and the close button.
    ''' </summary>
    Private Sub BeldaNixColor()
        On Error Resume Next
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

        lblPurchase.BackColor = frmMain.BBF.Color
        lblPaste.BackColor = frmMain.BBF.Color
        lblReg.BackColor = frmMain.BBF.Color

        pbClose.Text = " x"
        pbClose.Font = frmMain.XIFontType
        pbClose.BackColor = frmMain.MBC.Color
        pbClose.ForeColor = Color.WhiteSmoke
    End Sub

#End Region

   
#Region "XI_AX..."

    ''' <summary>
    ''' The body is drawn by frmMain's BodyModul, then a frame is drawn below the XI_AX strip. For
    ''' example, a 400x300 form with XI_AX at top 0 and 30 high gets a rectangle at (0,30) sized
    ''' 399x269, because the width and height subtract 1 so the right and bottom edges stay inside
    ''' the client area. sender is late-bound here, so Width and Height are resolved at run time.
    ''' </summary>
    Private Sub About_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.BodyModul(sender, e, True, False, frmMain.CAA, 5, True, False)

        e.Graphics.DrawRectangle(frmMain.QAS, 0, (XI_AX.Top + XI_AX.Height) + 0, (sender.Width) - 1, sender.Height - XI_AX.Height - 1)
    End Sub

    ''' <summary>
    ''' If the build reports the purchase prompt, closing hides frmMain, disposes its controls and
    ''' stops the whole application with End. In every other case this window only fades out.
    ''' </summary>
    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        On Error Resume Next
        Select Case frmMain.XIListViewBuild.XI_VersionInfo
            Case "Please buy this product for future use..." : frmMain.Visible = False : CloseControlDown() : End
            Case Else : frmMain.XIListViewGuide.XI_ZeviaFade(Me, 0.1, True, 10)
        End Select
    End Sub
    ''' <summary>
    ''' Hover colors: leaving the button restores MBC and moving over it sets BBQ. Exiting early
    ''' when the color already matches avoids reassigning BackColor, and so forcing a repaint, on
    ''' every mouse-move event.
    ''' </summary>
    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.MBC.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.MBC.Color
        End Select
    End Sub
    Private Sub pbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBQ.Color
        End Select
    End Sub
    ''' <summary>
    ''' The close button's look is drawn by FolioGlobe, which is given XI_BX as a second control.
    ''' </summary>
    Private Sub pbClose_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbClose.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioGlobe(sender, e, Me.XI_BX, True, Drawing2D.LinearGradientMode.BackwardDiagonal, True)
    End Sub

#End Region
  
#Region "XI_AX..."

    ''' <summary>
    ''' XI_AX uses the same hover pattern as the close button, with BBF while the pointer moves over
    ''' it and BBX after it leaves.
    ''' </summary>
    Private Sub XI_AX_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles XI_AX.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBX.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBX.Color
        End Select
    End Sub
    ''' <summary>
    ''' Draw order: gradient first, then the form's Text in 8-point bold at x=24, then the 16x16
    ''' icon at (7,7). The icon spans x 7 to 22, so the text starting at 24 leaves a 2-pixel gap.
    ''' </summary>
    Private Sub XI_AX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_AX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        frmMain.XIListViewGuide.FolioText(sender, e, Me.Text & "", 24, 7, Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        e.Graphics.DrawIcon(My.Resources.XIN16x16, 7, 7)
    End Sub
    ''' <summary>
    ''' Mouse input is forwarded to XI_ZeviaMouse, which gets True in its fifth argument on a button
    ''' press and False on a move; all the other arguments match. XI_BX forwards its mouse input the
    ''' same way.
    ''' </summary>
    Private Sub XI_AX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDown
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub
    Private Sub XI_AX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        Select Case sender.BackColor
            Case frmMain.BBF.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBF.Color
        End Select
    End Sub

#End Region
 
#Region "XI_BX..."

    Private Sub XI_BX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_BX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        ' FromArgb with three components gives a fully opaque pen in the panel's own background
        ' color. The FolioDrop coordinates are computed from sender.Width and Height, so the shape
        ' follows the panel's size.
        Dim BDB As Pen = New Pen(Color.FromArgb(sender.BackColor.R, sender.BackColor.G, sender.BackColor.B))
        frmMain.XIListViewGuide.FolioDrop(sender, e, sender.Width - 50, -10, sender.Width - 0, sender.Height + 20, BDB, True)
    End Sub
    Private Sub XI_BX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseDown
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub
    Private Sub XI_BX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
    End Sub

#End Region

#Region "XI Bralerio paint.."

    Private Sub pbBralerio_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbBralerio.Paint
        On Error Resume Next
        ' BodyHighLeft draws with a pen in the form's background color.
        Dim DLA As Pen = New Pen(Color.FromArgb(Me.BackColor.R, Me.BackColor.G, Me.BackColor.B))
        frmMain.XIListViewGuide.BodyHighLeft(sender, e, 24, DLA, 8, True, True)
        Dim DMA As Pen = New Pen(Color.FromArgb(200, 200, 200))
        Dim DNA As Pen = New Pen(Color.FromArgb(Me.lblPurchase.BackColor.R, Me.lblPurchase.BackColor.G, Me.lblPurchase.BackColor.B))
    End Sub

#End Region

#Region "Xa, Xb, Xc, Xd..."

    Private Sub peLic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles peLic.Paint
        On Error Resume Next
        ' One pen, in Xa's background color, and frmMain.SSC serve for all four frames. Each box's
        ' bounds are read at paint time, so moving or resizing a key box in the designer moves its
        ' frame too.
        Dim QAZ As Pen = New Pen(Color.FromArgb(Xa.BackColor.R, Xa.BackColor.G, Xa.BackColor.B))
        frmMain.XIListViewGuide.FolioCase(sender, e, Xa.Left, Xa.Top, Xa.Width, Xa.Height, QAZ, frmMain.SSC)
        frmMain.XIListViewGuide.FolioCase(sender, e, Xb.Left, Xb.Top, Xb.Width, Xb.Height, QAZ, frmMain.SSC)
        frmMain.XIListViewGuide.FolioCase(sender, e, Xc.Left, Xc.Top, Xc.Width, Xc.Height, QAZ, frmMain.SSC)
        frmMain.XIListViewGuide.FolioCase(sender, e, Xd.Left, Xd.Top, Xd.Width, Xd.Height, QAZ, frmMain.SSC)
    End Sub

#End Region

#Region "Last Items.."
    Private Sub lblPurchase_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPurchase.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBF.Color
        End Select
    End Sub
    Private Sub lblPurchase_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblPurchase.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBQ.Color
        End Select
    End Sub
    Private Sub lblPurchase_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblPurchase.Paint
        On Error Resume Next
        ' The pen is pbBralerio's background with 20 taken off each channel. For example, a
        ' background of (240,240,240) gives a pen of (220,220,220). Each channel must be at least
        ' 20, because FromArgb rejects negative components. lblPaste and lblReg paint the same
        ' way.
        Dim FA22 As Pen = New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, FA22, 3, True, True)
    End Sub

    Private Sub lblPaste_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPaste.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBF.Color
        End Select
    End Sub
    Private Sub lblPaste_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblPaste.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBQ.Color
        End Select
    End Sub
    Private Sub lblPaste_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblPaste.Paint
        On Error Resume Next
        Dim FB22 As Pen = New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, FB22, 3, True, True)
    End Sub
    Private Sub lblReg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReg.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBF.Color
        End Select
    End Sub
    Private Sub lblReg_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblReg.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color : Exit Sub
            Case Else : sender.BackColor = frmMain.BBQ.Color
        End Select
    End Sub
    Private Sub lblReg_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblReg.Paint
        On Error Resume Next
        Dim FC22 As Pen = New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, FC22, 3, True, True)
    End Sub

    Private Sub lblHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHome.Click
        On Error Resume Next
        ' Each link handler checks network availability first. When offline, it shows the
        ' localized warning and returns without opening anything.
        Select Case My.Computer.Network.IsAvailable
            Case False : MsgShowText = MsgBox(Languages.LV_10XI1, MsgBoxStyle.Exclamation, "BrateNor...") : Exit Sub
            Case Else : frmMain.XIListViewGuide.XI_FoxWebVisit("http://www.vendor.example/")
        End Select
    End Sub
    Private Sub lblMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMail.Click
        On Error Resume Next
        Select Case My.Computer.Network.IsAvailable
            Case False : MsgShowText = MsgBox(Languages.LV_10XI1, MsgBoxStyle.Exclamation, "BrateNor...") : Exit Sub
            Case Else : frmMain.XIListViewGuide.XI_FoxSendEmail("support@vendor.example", "XISupport", "Hi BeldaNix.")
        End Select
    End Sub

    ''' <summary>
    ''' The boxes are checked in order from Xa to Xd, so focus goes to the first empty one and
    ''' nothing is submitted. When all four are filled, the parts are joined with no separators and
    ''' uppercased before being checked.
    ''' </summary>
    Private Sub lblReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReg.Click
        On Error Resume Next
        Dim XIKey As String
        Select Case Xa.Text
            Case "" : Xa.Focus() : Exit Sub
        End Select
        Select Case Xb.Text
            Case "" : Xb.Focus() : Exit Sub
        End Select
        Select Case Xc.Text
            Case "" : Xc.Focus() : Exit Sub
        End Select
        Select Case Xd.Text
            Case "" : Xd.Focus() : Exit Sub
        End Select
        XIKey = Xa.Text & Xb.Text & Xc.Text & Xd.Text : XI_Registered(UCase(XIKey))
    End Sub
    Private Sub lblPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPurchase.Click
        On Error Resume Next
        Select Case My.Computer.Network.IsAvailable
            Case False : MsgShowText = MsgBox(Languages.LV_10XI1, MsgBoxStyle.Exclamation, "BrateNor...") : Exit Sub
            Case Else : frmMain.XIListViewGuide.XI_FoxWebVisit("http://www.vendor.example/download/")
        End Select
    End Sub
    ''' <summary>
    ''' Takes the key from the clipboard, removes dashes and spaces, uppercases it and clears the
    ''' four boxes. Only a result longer than 10 characters is split: the first 3 characters go to
    ''' Xa, then blocks of 4 starting at positions 4, 8 and 12. For example, "abc-defg-hijk-lmno"
    ''' becomes ABC, DEFG, HIJK, LMNO. An 11-character result leaves Xd empty, because Mid past the
    ''' end returns "".
    ''' </summary>
    Private Sub lblPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPaste.Click
        On Error Resume Next
        Dim XIData As String
        XIData = My.Computer.Clipboard.GetText()
        Select Case XIData.Contains("-")
            Case True : XIData = Replace(XIData, "-", "")
        End Select
        Select Case XIData.Contains(" ")
            Case True : XIData = Replace(XIData, " ", "")
        End Select
        ' Filling the boxes raises their TextChanged handlers, which can move focus around. The
        ' final Xd.Focus, with the caret at the end of Xd, decides where the user ends up.
        XIData = UCase(XIData) : Xa.Text = "" : Xb.Text = "" : Xc.Text = "" : Xd.Text = "" : Xa.Focus()
        Select Case Len(XIData)
            Case Is > 10 : Xa.TabIndex = 0 : Xa.Focus() : Xa.Text = Strings.Left(XIData, 3) : Xb.Text = Mid(XIData, 4, 4) : Xc.Text = Mid(XIData, 8, 4) : Xd.Text = Mid(XIData, 12, 4) : Xd.SelectionStart = Len(Xd.Text) : Xd.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Auto-advance: once typing fills a box to MaxLength, the caret sits at MaxLength and focus
    ''' jumps to the start of the next box. Xa has no box before it, so a caret at 0 just returns.
    ''' </summary>
    Private Sub Xa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xa.TextChanged
        On Error Resume Next
        Select Case Xa.SelectionStart
            Case 0 : Exit Sub
            Case Xa.MaxLength : Xb.SelectionStart = 0 : Xb.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' A caret at 0, for example after the box's last character is deleted, sends focus to the end
    ''' of the previous box. Xd has no next box, so it only moves back.
    ''' </summary>
    Private Sub Xb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xb.TextChanged
        On Error Resume Next
        Select Case Xb.SelectionStart
            Case 0 : Xa.SelectionStart = Len(Xa.Text) : Xa.Focus() : Exit Sub
            Case Xb.MaxLength : Xc.SelectionStart = 0 : Xc.Focus()
        End Select
    End Sub
    Private Sub Xc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xc.TextChanged
        On Error Resume Next
        Select Case Xc.SelectionStart
            Case 0 : Xb.SelectionStart = Len(Xb.Text) : Xb.Focus() : Exit Sub
            Case Xc.MaxLength : Xd.SelectionStart = 0 : Xd.Focus()
        End Select
    End Sub
    Private Sub Xd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Xd.TextChanged
        On Error Resume Next
        Select Case Xd.SelectionStart
            Case 0 : Xc.SelectionStart = Len(Xc.Text) : Xc.Focus() : Exit Sub
        End Select
    End Sub

    Private Sub pbBralerio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBralerio.Click
    End Sub

#End Region

#Region "XI Registered..."

    ''' <summary>
    ''' XIType starts as the evaluation text and keeps it unless the key matches. WakeCorylus
    ''' returns the key itself only when it equals one of the generated keys, and the first
    ''' character of the key then picks the edition and license wording.
    ''' </summary>
    Public Sub XI_Registered(ByVal XIKey As String)
        On Error Resume Next
        Dim XIType As String
        XIType = "Evaluation Edition"

        Select Case WakeCorylus(XIKey)
            Case XIKey
                Select Case Strings.Left(XIKey, 1)
                    Case "D" : XIType = "Standard Edition..." & vbCrLf & "Grant: Single user license."
                    Case "T" : XIType = "Professional Edition..." & vbCrLf & "Grant: Single user license."
                    Case "U" : XIType = "Professional Edition..." & vbCrLf & "Grant: Development license limit."
                    Case "R" : XIType = "Professional Edition..." & vbCrLf & "Grant: Development license limit."
                    Case "W" : XIType = "Professional Edition..." & vbCrLf & "Grant: Development license limit."
                    Case Else : XIType = "Professional Edition..." & vbCrLf & "Grant: Development license unlimited."
                End Select
                ' After a match, the build control records the key and is refreshed, the captions
                ' are reloaded and frmMain's title strip is marked for repaint. Only after that is
                ' the license file written and the confirmation dialog shown.
                frmMain.XIListViewBuild.XI_Registered(XIKey) : frmMain.XIListViewBuild.Refresh()
                LoadBarsInfo() : frmMain.XI_AX.Invalidate() : XIWinRegistry(XIKey, XIType)
                XI_Question("XI License...", Languages.LA_03CA6, Languages.LA_03CA7, "", Languages.LV_01XI4, "")
                ' DoEvents before and after hiding the form lets pending paint messages run, so
                ' the window disappears before frmMain's controls are torn down. End then stops
                ' execution at once.
                Application.DoEvents() : Me.Visible = False : Application.DoEvents()
                CloseControlDown() : Me.WindowState = FormWindowState.Minimized
                End
            ' When the key does not match, XIWinRegistry still runs and the failure message is
            ' shown, but this window stays open for another try.
            Case Else : XIWinRegistry(XIKey, XIType)
                XI_Question("XI License...", Languages.LA_03CA4, Languages.LA_03CA5, "", Languages.LV_01XI4, "")
        End Select

    End Sub

    ''' <summary>
    ''' Hides five of frmMain's panels and the preview, disposes the tray icon so its
    ''' notification-area icon goes away, and then disposes the list-view controls. XIListViewGuide,
    ''' which supplies all the drawing helpers, is among them, so callers are expected to end the
    ''' process right after this.
    ''' </summary>
    Private Sub CloseControlDown()
        On Error Resume Next
        Application.DoEvents()
        frmMain.plThemes.Visible = False
        frmMain.plBuild.Visible = False
        frmMain.plStyle.Visible = False
        frmMain.plBralerio.Visible = False
        frmMain.pbPreview.Visible = False
        Application.DoEvents() : frmMain.TrayIcon.Dispose()
        Application.DoEvents()
        frmMain.XIListViewGuide.Dispose()
        frmMain.XIListViewSomething.Dispose()
        frmMain.XIListViewSkins.Dispose()
        frmMain.XIListViewStyle.Dispose()
        frmMain.XIListViewRecent.Dispose()
        frmMain.XIListViewTemplates.Dispose()
        frmMain.XIListViewFont.Dispose()
        frmMain.XIListViewText.Dispose()
        frmMain.XIListViewBuild.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the fields and button captions of the Ask form and shows it modally. Callers pass ""
    ''' for button captions they leave blank, and XI_YESMSG is read after the dialog closes.
    ''' </summary>
    Private Sub XI_Question(ByVal TITLE As String, ByVal LAMSG As String, ByVal LBMSG As String, ByVal YESPX As String, ByVal NOPX As String, ByVal CANPX As String)
        On Error Resume Next
        With Ask
            .XI_TITLE = TITLE
            .XI_LAMSG = LAMSG
            .XI_LBMSG = LBMSG
            .YESMSG.Text = YESPX
            .NOMSG.Text = NOPX
            .CANMSG.Text = CANPX
            .ShowDialog()
            Select Case .XI_YESMSG
                Case 1
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Creates the folder chain under My Documents if it is missing and deletes any existing
    ''' license.dat. It then rewrites the file with the classic VB file functions: a blank line, a
    ''' line holding a fixed prefix and the transformed key, then another blank line. This routine
    ''' has no On Error, so an IO failure passes up to the caller, whose Resume Next carries on with
    ''' its next statement.
    ''' </summary>
    Private Sub XIWinRegistry(ByVal XIKey As String, ByVal XIType As String)
        Dim PASSIMAGEP, DFP As String, BeldaNixReg As Boolean
        PASSIMAGEP = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Nordic BeldaNix Software"
        If Not Directory.Exists(PASSIMAGEP) Then Directory.CreateDirectory(PASSIMAGEP)
        If Not Directory.Exists(PASSIMAGEP & "\XIListView") Then Directory.CreateDirectory(PASSIMAGEP & "\XIListView")
        If File.Exists(PASSIMAGEP & "\XIListView\license.dat") Then File.Delete(PASSIMAGEP & "\XIListView\license.dat")
        ' FreeFile supplies an unused file number, and FileClose releases it.
        DFP = FreeFile()
        FileOpen(DFP, PASSIMAGEP & "\XIListView\license.dat", OpenMode.Output)
        Print(DFP, vbNewLine) : Print(DFP, "€£$@£" & SecureBridge(XIKey) & vbNewLine) : Print(DFP, vbNewLine)
        FileClose(DFP)
        BeldaNixReg = False
        If My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\BeldaNix") IsNot Nothing Then BeldaNixReg = True
    End Sub

    ''' <summary>
    ''' Moves each character across 128: codes below 128 gain 128 and codes above 128 lose 128, so
    ''' "A" (65) becomes Chr(193), and applying the function twice gives back ASCII input. The Mid
    ''' statement changes the local copy in place, and because Text is passed ByVal the caller's
    ''' string is left alone. Chr for codes 128 to 255 depends on the system ANSI code page.
    ''' </summary>
    Private Function SecureBridge(ByVal Text As String) As String
        On Error Resume Next
        Dim DWh As String = ""
        For X = 1 To Len(Text)
            Select Case Asc(Mid(Text, X, 1))
                Case Is < 128 : DWh = Asc(Mid(Text, X, 1)) + 128
                Case Is > 128 : DWh = Asc(Mid(Text, X, 1)) - 128
            End Select
            Mid(Text, X, 1) = Chr(DWh)
        Next
        Return Text
    End Function
    ''' <summary>
    ''' Generates one candidate key for each counter from 101000 to 105000 (4,001 candidates) and
    ''' returns the candidate equal to Santana, or "0" when none matches. The loop does not stop at
    ''' a match, so every call runs all iterations.
    ''' </summary>
    Private Function WakeCorylus(ByVal Santana As String)
        On Error Resume Next
        Dim YouMsg As String = "0"
        Dim XIImage As Long = 0
        Dim Counter As Long = 0
        Dim Version As Integer = 66
        Dim La As Integer
        Dim Da As String = "0"

        Dim XIImage10 As Long = 0
        Dim XIImage20 As Long = 0
        Dim XIImage30 As Long = 0
        Application.DoEvents()

        ' Version goes up before each use and wraps from 89 back to 66, so it cycles through 66 to
        ' 88. Version-1 and Version+1 are therefore between 65 and 89, which is the uppercase
        ' ASCII range.
        For Counter = 101000 To 105000
            Version = Version + 1

            Select Case Version Mod 89
                Case 0 : Version = 66
            End Select

            ' "/" is floating-point division, and the Double result is rounded when stored in the
            ' Long. For every counter in this range the product has 14 digits, so the Len check
            ' below always passes.
            XIImage = (1078 * Counter / 8) * Counter * 59

            YouMsg = Strings.Left(XIImage, 10)

            Select Case Len(YouMsg)
                Case 10
                    ' The numeric groups are characters 1-4, 5-8 and 7-10 of the first ten digits,
                    ' so the last two groups share characters 7 and 8. Each group is preceded by a
                    ' character built from Version, which makes a 15-character candidate that fits
                    ' the 3-4-4-4 box layout.
                    XIImage10 = Strings.Left(YouMsg, 4)
                    XIImage20 = Mid(YouMsg, 5, 4)
                    XIImage30 = Strings.Right(YouMsg, 4)
                    YouMsg = Chr(Version) & XIImage10 & "" & Chr(Version - 1) & XIImage20 & "" & Chr(Version + 1) & XIImage30
                    Select Case Santana
                        Case YouMsg : Da = YouMsg
                    End Select
            End Select
        Next Counter
        Application.DoEvents() : Return Da
    End Function
#End Region

End Class
