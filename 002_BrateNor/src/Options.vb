''' <summary>
''' Custom-drawn Properties dialog. Each check box mirrors one option field of Stream: Load copies
''' the fields into the boxes and closing copies the boxes back and writes Settings.txt. Colours,
''' fonts and drawing helpers come from frmMain.
''' </summary>
Public Class Options

    ''' <summary>
    ''' Styles and colours are set first, then the boxes are filled from Stream. The fade is the
    ''' same XI_ZeviaFade call the close paths make, but with False and 15 where they pass True and
    ''' 10.
    ''' </summary>
    Private Sub Options_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Each failing step is skipped and the next one runs.
        On Error Resume Next
        Call BeldaNixColor()
        Call LoadBoxes()
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, False, 15)
    End Sub

    ''' <summary>
    ''' LFM_Click disposes the form before showing it, so every opening is a new instance and the
    ''' boxes are filled here from the fields.
    ''' </summary>
    Private Sub LoadBoxes()
        ' If one assignment fails, that box keeps the value it already had and the remaining boxes
        ' are still filled.
        On Error Resume Next
        ' The fields are grouped by the number after XI_ in their names. Options_FormClosing
        ' writes back the same eleven pairs in the same order, so a new option needs a line in
        ' both methods.
        CH_AutoOpenProject.Checked = Stream.XI_60OP0
        CH_AutoOpenBuild.Checked = Stream.XI_60OP1
        CH_AutoBuildProject.Checked = Stream.XI_60OP2
        CH_AutoBuildFile.Checked = Stream.XI_60OP3

        CH_AlwaysActiveXCopy.Checked = Stream.XI_61OP0
        CH_IntegratedActiveX.Checked = Stream.XI_61OP1
        CH_IntegratedControls.Checked = Stream.XI_61OP2

        CH_AlwaysIconCopy.Checked = Stream.XI_62OP0
        CH_AlwaysImageCopy.Checked = Stream.XI_62OP1
        CH_PublicState.Checked = Stream.XI_63OP0

        CH_OnlineUpdates.Checked = Stream.XI_11OU0
    End Sub

    ''' <summary>
    ''' Every way of closing, the x, the Close button or the fade-out, ends here, so the boxes are
    ''' always written back to the fields and to the same Settings.txt that startup reads.
    ''' </summary>
    Private Sub Options_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' There is no Cancel here, so closing always goes on. A failing assignment is skipped, and
        ' SaveOptions still runs with whatever fields were set.
        On Error Resume Next
        Stream.XI_60OP0 = CH_AutoOpenProject.Checked
        Stream.XI_60OP1 = CH_AutoOpenBuild.Checked
        Stream.XI_60OP2 = CH_AutoBuildProject.Checked
        Stream.XI_60OP3 = CH_AutoBuildFile.Checked

        Stream.XI_61OP0 = CH_AlwaysActiveXCopy.Checked
        Stream.XI_61OP1 = CH_IntegratedActiveX.Checked
        Stream.XI_61OP2 = CH_IntegratedControls.Checked

        Stream.XI_62OP0 = CH_AlwaysIconCopy.Checked
        Stream.XI_62OP1 = CH_AlwaysImageCopy.Checked
        Stream.XI_63OP0 = CH_PublicState.Checked

        Stream.XI_11OU0 = CH_OnlineUpdates.Checked
        ' XI_OptionsPath is joined to the file name with no separator added, so it must already
        ' end with one for Settings.txt to land inside that folder.
        Call Stream.SaveOptions(Stream.XI_OptionsPath & "Settings.txt")
    End Sub

    Private Sub OKMSG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKMSG.Click
        On Error Resume Next
        ' Pending window messages are handled before the fade starts. pbClose_Click ends with the
        ' same fade but does not do this.
        Application.DoEvents()
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub BeldaNixColor()
        On Error Resume Next
        ' The form draws everything itself into one buffer, so the body and the border from
        ' Options_Paint show together without flicker. ResizeRedraw repaints the whole form on
        ' resize so the border follows the new size.
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' These start colours match what the MouseLeave handlers put back: BBF for OKMSG and MBC
        ' for pbClose.
        OKMSG.BackColor = frmMain.BBF.Color
        pbClose.Text = " x"
        pbClose.Font = frmMain.XIFontType
        pbClose.BackColor = frmMain.MBC.Color
        pbClose.ForeColor = Color.WhiteSmoke
    End Sub

    Private Sub Options_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        ' The body is painted first, so the border drawn after it stays on top.
        frmMain.XIListViewGuide.BodyModul(sender, e, True, False, frmMain.CAA, 5, True, False)
        ' The border starts below the 30-high title bar. The -1 keeps the right and bottom edges
        ' inside, because DrawRectangle covers width+1 pixels.
        e.Graphics.DrawRectangle(frmMain.QAS, 0, XI_AX.Top + XI_AX.Height + 0, sender.Width() - 1, sender.Height() - XI_AX.Height - 1)
    End Sub

    Private Sub pbClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.Click
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub pbClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbClose.MouseLeave
        On Error Resume Next
        ' Each hover handler in this class checks the current colour and leaves when it already
        ' matches. The colour is therefore assigned only when it actually changes.
        Select Case sender.BackColor
            Case frmMain.MBC.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.MBC.Color
    End Sub

    Private Sub pbClose_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pbClose.MouseMove
        On Error Resume Next
        ' MouseMove fires again and again while the pointer moves over the box. After the first
        ' move it already has BBQ, so the later events return at once.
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
        ' The title bar is BBF while the pointer moves over it (see XI_AX_MouseMove) and goes back
        ' to BBX when the pointer leaves.
        sender.BackColor = frmMain.BBX.Color
    End Sub

    Private Sub XI_AX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_AX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        ' The text starts at x 24, just right of the 16-pixel icon drawn at x 7, which ends at 23.
        frmMain.XIListViewGuide.FolioText(sender, e, Me.Text + "", 24, 7, Me.Font.Name, 8, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        ' The icon is drawn last, so it sits over the gradient.
        e.Graphics.DrawIcon(My.Resources.XIN16x16, 7, 7)
    End Sub

    Private Sub XI_AX_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseDown
        On Error Resume Next
        ' The press passes True as the fifth argument, and the move handler below passes False;
        ' this is the only argument that differs between the two calls.
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, True, 5, False)
    End Sub

    Private Sub XI_AX_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles XI_AX.MouseMove
        On Error Resume Next
        frmMain.XIListViewGuide.XI_ZeviaMouse(Me, sender, e, False, False, 5, False)
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub XI_BX_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles XI_BX.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.FolioEffect(sender, e, False, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 30)
        ' Color.FromArgb with three values gives full alpha. The pen therefore has the panel's
        ' red, green and blue values even if its BackColor carries transparency.
        Dim TinctureB As New Pen(Color.FromArgb(sender.BackColor.R, sender.BackColor.G, sender.BackColor.B))
        ' The values come from the panel size. For a 200 by 30 panel they are 150, -10, 200 and
        ' 50, which reach past the top and bottom edges.
        frmMain.XIListViewGuide.FolioDrop(sender, e, sender.Width() - 50, -10, sender.Width() - 0, sender.Height() + 20, TinctureB, True)
    End Sub

    ''' <summary>
    ''' XI_BX covers the right end of the title bar, so it forwards the same drag calls as XI_AX.
    ''' </summary>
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
        ' The pen takes the form's colour, not pbBralerio's own.
        Dim TinctureB As New Pen(Color.FromArgb(Me.BackColor.R, Me.BackColor.G, Me.BackColor.B))
        frmMain.XIListViewGuide.BodyHighLeft(sender, e, 24, TinctureB, 8, True, True)
    End Sub

    Private Sub OKMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKMSG.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub OKMSG_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OKMSG.MouseMove
        On Error Resume Next
        Select Case sender.BackColor
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub OKMSG_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles OKMSG.Paint
        On Error Resume Next
        ' The wave pen is 20 darker than pbBralerio, e.g. 238,238,240 gives 218,218,220.
        Dim TinctureB As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        ' The gradient is painted first, and the wave is drawn over it.
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, TinctureB, 3, True, True)
    End Sub

End Class
