' Drives the dialog's YESMSG and CANMSG buttons and the TMRM text box. Both buttons share the same
' hover and paint logic. MouseMove sets frmMain.BBQ's colour, MouseLeave restores frmMain.BBF's,
' and Paint hands drawing to frmMain.XIListViewGuide with a pen derived from pbBralerio's
' background. YESMSG changes settings on frmMain only when XI_36AD6 and XI_36AD7 are both
' non-zero, while Enter on CANMSG only calls XI_ZeviaFade. Every handler uses On Error Resume
' Next, so a failing statement is skipped and the rest still runs.
Imports System.Drawing.Drawing2D

Partial Public Class Heads
    Inherits System.Windows.Forms.Form

    Private Sub YESMSG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles YESMSG.Click
        On Error Resume Next

        ' A zero in XI_36AD6 returns here, so XI_36AD7 is tested only when XI_36AD6 is non-zero;
        ' for example, XI_36AD6 = 0 with XI_36AD7 = 5 ends without touching frmMain's settings.
        Select Case XI_36AD6
            Case 0
                Application.DoEvents()
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
                Exit Sub
        End Select
        Select Case XI_36AD7
            Case 0
                Application.DoEvents()
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
                Exit Sub
        End Select
        ' This is reached only when both values are non-zero, and it is the only place in this
        ' file that sets XI_36AD5 to True; XI_COLINDEX is set to 21 before XI_ColorPlate and
        ' XIPreviewBuildUpdate are called.
        frmMain.ThemeMirandaToolStripMenuItem.Checked = True
        XI_36AD5 = True
        frmMain.XI_COLINDEX = 21
        frmMain.XI_ColorPlate()
        frmMain.XIPreviewBuildUpdate()
        ' DoEvents lets pending window messages be handled before XI_ZeviaFade, just as on both
        ' early-exit paths.
        Application.DoEvents()
        frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
    End Sub

    Private Sub TMRM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles TMRM.TextChanged
        On Error Resume Next

        ' Only the exact strings "0" to "10" are kept; anything else, such as "11", "-1", " 5" or
        ' an empty box, is replaced with "0".
        Select Case TMRM.Text
            Case "0"
                XI_69RM0 = TMRM.Text
            Case "1"
                XI_69RM0 = TMRM.Text
            Case "2"
                XI_69RM0 = TMRM.Text
            Case "3"
                XI_69RM0 = TMRM.Text
            Case "4"
                XI_69RM0 = TMRM.Text
            Case "5"
                XI_69RM0 = TMRM.Text
            Case "6"
                XI_69RM0 = TMRM.Text
            Case "7"
                XI_69RM0 = TMRM.Text
            Case "8"
                XI_69RM0 = TMRM.Text
            Case "9"
                XI_69RM0 = TMRM.Text
            Case "10"
                XI_69RM0 = TMRM.Text
            Case Else
                ' Changing Text here raises TextChanged again inside this call, so the nested run
                ' stores "0" and calls UpdateChanged(4) before this outer run does the same.
                TMRM.Text = "0"
                XI_69RM0 = TMRM.Text
        End Select
        UpdateChanged(4)
        TMRM.Focus()
    End Sub

    Private Sub YESMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles YESMSG.MouseLeave
        On Error Resume Next

        ' Exits when BackColor already matches BBF, so leaving writes the colour only when it
        ' differs.
        Select Case CType(sender.BackColor, Color)
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBF.Color
    End Sub

    Private Sub YESMSG_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles YESMSG.MouseMove
        On Error Resume Next

        ' MouseMove fires repeatedly while the pointer moves, so this check skips reassigning a
        ' colour the button already has.
        Select Case CType(sender.BackColor, Color)
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub YESMSG_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
         Handles YESMSG.Paint
        On Error Resume Next

        ' Each channel of the pen colour is 20 below pbBralerio's background. For example,
        ' 200,210,220 gives 180,190,200.
        Dim P As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, P, 3, True, True)
        ' A new Pen is built on each paint, so it is disposed once both drawing calls have used
        ' it.
        P.Dispose()
    End Sub

    Private Sub CANMSG_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles CANMSG.MouseLeave
        On Error Resume Next

        Select Case CType(sender.BackColor, Color)
            Case frmMain.BBF.Color
                Exit Sub
        End Select
        ' Unlike YESMSG, CANMSG keeps its hover colour after the pointer leaves while it holds
        ' focus.
        Select Case CANMSG.Focused
            Case False
                sender.BackColor = frmMain.BBF.Color
        End Select
    End Sub

    Private Sub CANMSG_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
         Handles CANMSG.MouseMove
        On Error Resume Next

        Select Case CType(sender.BackColor, Color)
            Case frmMain.BBQ.Color
                Exit Sub
        End Select
        sender.BackColor = frmMain.BBQ.Color
    End Sub

    Private Sub CANMSG_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
         Handles CANMSG.Paint
        On Error Resume Next

        ' These are the same pen and drawing calls as YESMSG_Paint, so both buttons render alike.
        Dim P As New Pen(Color.FromArgb(pbBralerio.BackColor.R - 20, pbBralerio.BackColor.G - 20, pbBralerio.BackColor.B - 20))
        frmMain.XIListViewGuide.FolioEffect(sender, e, True, LinearGradientMode.Vertical, True, True, 30)
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, P, 3, True, True)
        P.Dispose()
    End Sub

    Private Sub TmFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles TmFocus.Tick
        On Error Resume Next

        ' Disabling first means each enabling of TmFocus yields one tick, which moves focus to
        ' CANMSG and puts it first in tab order.
        TmFocus.Enabled = False
        CANMSG.Focus()
        CANMSG.TabIndex = 0
    End Sub

    Private Sub CANMSG_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) _
         Handles CANMSG.PreviewKeyDown
        On Error Resume Next

        ' Only Enter is acted on; PreviewKeyDown sees the key before CANMSG's own key handling.
        Select Case e.KeyCode
            Case Keys.Enter
                frmMain.XIListViewGuide.XI_ZeviaFade(Me, 1, True, 10)
        End Select
    End Sub

End Class
