''' <summary>
''' Ask is a prompt dialog with a caption, two message labels and up to three answer buttons, styled
''' with colours, pens and fonts from frmMain and drawn through helpers on frmMain.XIListViewGuide.
''' Load copies the public XI_TITLE, XI_LAMSG and XI_LBMSG strings into the caption and labels,
''' clears the three answer flags and calls XI_ZeviaFade with False. An answer sets its flag to 1,
''' stops the focus timer and calls XI_ZeviaFade with True, so the choice stays readable in the
''' public integer fields. Between those two points a 100 ms timer keeps moving focus to NOMSG. Most
''' handlers start with On Error Resume Next, so a failing colour lookup or drawing call is skipped
''' rather than raised.
''' </summary>
Public Class Ask
    ''' <summary>
    ''' Copied into Me.Text on Load, which XI_AX_Paint then draws as the visible title.
    ''' </summary>
    Public XI_TITLE As String = "Ask Me..."
    Public XI_LAMSG As String = ""
    Public XI_LBMSG As String = ""
    ''' <summary>
    ''' Answer flags, 0 for not chosen and 1 for chosen; Load resets all three, so a value assigned
    ''' before the form loads does not survive.
    ''' </summary>
    Public XI_NOMSG As Integer = 0
    Public XI_YESMSG As Integer = 0
    Public XI_CANMSG As Integer = 0

    Private Sub Ask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Call BeldaNixColor()
        pbIcon.Image = My.Resources.XIA48x48.ToBitmap
        Me.Text = XI_TITLE
        LAMSG.Text = XI_LAMSG
        LBMSG.Text = XI_LBMSG
        ' Clearing here means a reused instance starts every prompt with no answer recorded.
        XI_NOMSG = 0
        XI_YESMSG = 0
        XI_CANMSG = 0
        ' A button whose caption is empty at load time is hidden, so a blank caption gives a
        ' prompt with fewer choices.
        Select Case YESMSG.Text
            Case ""
                YESMSG.Visible = False
        End Select
        Select Case NOMSG.Text
            Case ""
                NOMSG.Visible = False
        End Select
        Select Case CANMSG.Text
            Case ""
                CANMSG.Visible = False
        End Select
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, False, 15)
        ' Disabling before setting Interval and enabling again restarts the timer, so the first
        ' focus tick comes 100 ms after load.
        TmFocus.Enabled = False
        TmFocus.Interval = 100
        TmFocus.Enabled = True
    End Sub

    Private Sub YESMSG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YESMSG.Click
        On Error Resume Next
        ' The flag is set before the fade call, so it is already in place whatever XI_ZeviaFade
        ' does with the form.
        XI_YESMSG = 1
        ' DoEvents lets pending window messages run before the fade begins.
        Application.DoEvents()
        ' The timer is stopped first so its ticks cannot pull focus back to NOMSG while the form
        ' is fading.
        TmFocus.Enabled = False
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub NOMSG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NOMSG.Click
        XI_NOMSG = 1
        Application.DoEvents()
        TmFocus.Enabled = False
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub CANMSG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CANMSG.Click
        On Error Resume Next
        XI_CANMSG = 1
        Application.DoEvents()
        TmFocus.Enabled = False
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub BeldaNixColor()
        On Error Resume Next
        ' With UserPaint and AllPaintingInWmPaint, the form draws only through its Paint handler
        ' in a single pass, and the double-buffer styles draw that pass off screen to avoid
        ' flicker.
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        CANMSG.BackColor = frmMain.BBF.Color
        YESMSG.BackColor = frmMain.BBF.Color
        ' NOMSG starts in BBQ, the hover colour its MouseMove uses, and MouseLeave sets BBF, so it
        ' looks highlighted until the mouse first leaves it.
        NOMSG.BackColor = frmMain.BBQ.Color
        pbClose.Text = " x"
        pbClose.Font = frmMain.XIFontType
        pbClose.BackColor = frmMain.MBC.Color
        pbClose.ForeColor = Color.WhiteSmoke
    End Sub

    Private Sub Ask_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.BodyModul(sender, e, True, False, frmMain.CAA, 5, True, False)
        ' The border starts below the title strip and uses Width - 1 and Height - 1 so the right
        ' and bottom edges land on the last visible pixel; for a 300 x 150 form with a 30-high
        ' strip at Top 0, the rectangle is 0,30 sized 299 x 119, ending at row 149.
        e.Graphics.DrawRectangle(frmMain.QAS, 0, XI_AX.Top + XI_AX.Height + 0, sender.Width() - 1, sender.Height() - XI_AX.Height - 1)
    End Sub

    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.Click
        On Error Resume Next
        ' The close box records both No and Cancel, and leaves Yes at 0.
        XI_NOMSG = 1
        XI_CANMSG = 1
        TmFocus.Enabled = False
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        On Error Resume Next
        ' sender is an Object, so BackColor is late bound; returning when the colour already
        ' matches skips the assignment on repeated mouse events.
        Select Case sender.BackColor
            Case frmMain.MBC.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.MBC.Color
    End Sub

    Private Sub pbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseMove
        On Error Resume Next
        ' Moving over the box switches it to BBQ, and MouseLeave switches it back to MBC, the
        ' colour set in BeldaNixColor.
        Select Case sender.BackColor
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub pbClose_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbClose.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioGlobe(sender, e, XI_BX, True, System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal, True)
    End Sub

    Private Sub XI_AX_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles XI_AX.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBX.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBX.Color
    End Sub

    Private Sub XI_AX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_AX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        ' The text starts at x 24, just right of the 16 x 16 icon drawn at 7,7, which covers x 7
        ' through 22.
        frmMain.XIListViewGuide.FolioText(sender, e, Me.Text + "", 24, 7, Me.Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        Dim XIIcon As Icon = My.Resources.XIN16x16
        e.Graphics.DrawIcon(XIIcon, 7, 7)
        ' Each read of My.Resources.XIN16x16 yields a new Icon, so it is disposed after every
        ' paint.
        XIIcon.Dispose()
    End Sub

    Private Sub XI_AX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDown
        On Error Resume Next
        ' MouseDown passes True and MouseMove passes False in the fifth argument; XI_BX uses the
        ' same pair, so both strips share this mouse handling.
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub

    Private Sub XI_AX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        ' Unlike the close box, the title strip changes to BBF on move and back to BBX on leave.
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub XI_BX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_BX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        ' The pen copies only R, G and B, so it is a fully opaque version of the strip's
        ' background even if that colour has alpha.
        Dim TinctureB As New Pen(Color.FromArgb(sender.BackColor.R, sender.BackColor.G, sender.BackColor.B))
        ' For a strip 200 wide and 30 high, FolioDrop receives 150, -10, 200 and 50, coordinates
        ' that reach past the strip's top and bottom.
        frmMain.XIListViewGuide.FolioDrop(sender, e, sender.Width() - 50, -10, sender.Width() - 0, sender.Height() + 20, TinctureB, True)
        TinctureB.Dispose()
    End Sub

    Private Sub XI_BX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseDown
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub

    Private Sub XI_BX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_BX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
    End Sub

    Private Sub pbBralerio_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbBralerio.Paint
        On Error Resume Next
        ' The pen takes the form's background RGB with alpha dropped, so the shape drawn on
        ' pbBralerio matches the form body.
        Dim TinctureB As New Pen(Color.FromArgb(Me.BackColor.R, Me.BackColor.G, Me.BackColor.B))
        frmMain.XIListViewGuide.BodyHighLeft(sender, e, 24, TinctureB, 8, True, True)
        TinctureB.Dispose()
    End Sub

    Private Sub YESMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles YESMSG.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        ' Yes, No and Cancel share one scheme: BBQ while the mouse moves over a button, BBF once
        ' it leaves.
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub YESMSG_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles YESMSG.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub NOMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NOMSG.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub NOMSG_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NOMSG.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub CANMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CANMSG.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub CANMSG_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CANMSG.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub YESMSG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles YESMSG.Paint
        On Error Resume Next
        ' The wave pen is 20 darker than pbBralerio, e.g. 238,238,240 gives 218,218,220. A
        ' component below 20 makes FromArgb throw; the error is skipped and the wave is not drawn.
        Dim TinctureB As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, TinctureB, 3, True, True)
        TinctureB.Dispose()
    End Sub

#Region " - Enter Tab"
    ''' <summary>
    ''' Enter on any of the three buttons takes the same path.
    ''' </summary>
    Private Sub YESMSG_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles YESMSG.PreviewKeyDown
        On Error Resume Next
        Select Case e.KeyCode
            ' Enter starts the fade without setting any answer flag, so all three stay 0 as Load
            ' left them.
            Case Keys.Enter
                TmFocus.Enabled = False
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
        End Select
    End Sub

    Private Sub NOMSG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles NOMSG.Paint
        On Error Resume Next
        ' Same pen rule as YESMSG_Paint, so all three buttons draw the wave in the same colour.
        Dim TinctureB As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, TinctureB, 3, True, True)
        TinctureB.Dispose()
    End Sub

    Private Sub NOMSG_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles NOMSG.PreviewKeyDown
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TmFocus.Enabled = False
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
        End Select
    End Sub

    Private Sub CANMSG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles CANMSG.Paint
        On Error Resume Next
        Dim TinctureB As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, TinctureB, 3, True, True)
        TinctureB.Dispose()
    End Sub

    Private Sub CANMSG_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CANMSG.PreviewKeyDown
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Enter
                TmFocus.Enabled = False
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
        End Select
    End Sub

    ''' <summary>
    ''' The timer is never stopped here, so it reclaims focus for NOMSG every 100 ms until an answer
    ''' or the close box disables it.
    ''' </summary>
    Private Sub TmFocus_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TmFocus.Tick
        On Error Resume Next
        ' Each of the three checks focuses NOMSG, so NOMSG is targeted whenever any button is
        ' visible, even when only Yes or Cancel is shown.
        Select Case CANMSG.Visible
            Case True
                NOMSG.Focus()
                ' TabIndex 0 puts NOMSG first in the tab order, so tabbing also starts from it.
                NOMSG.TabIndex = 0
        End Select
        Select Case NOMSG.Visible
            Case True
                NOMSG.Focus()
                NOMSG.TabIndex = 0
        End Select
        Select Case YESMSG.Visible
            Case True
                NOMSG.Focus()
                NOMSG.TabIndex = 0
        End Select
    End Sub
#End Region
    Private Sub XI_AX_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XI_AX.Click
    End Sub

    Private Sub pbBralerio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbBralerio.Click
    End Sub

End Class
