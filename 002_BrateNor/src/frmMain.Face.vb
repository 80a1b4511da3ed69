Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' The header labels light as LFM...LIM do (frmMain.ListViewSetup.vb).
    Private Sub LAM_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LAM.MouseMove, LBM.MouseMove, LCM.MouseMove, LDM.MouseMove, LEM.MouseMove
        On Error Resume Next
        Select Case CType(sender.BackColor, Color)
            Case BBQ.Color
            Case Else
                sender.BackColor = BBQ.Color
        End Select
    End Sub

    ' Leaving a header label puts back the colour BeldaNixColor gives them all.
    Private Sub LAM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LAM.MouseLeave, LBM.MouseLeave, LCM.MouseLeave, LDM.MouseLeave, LEM.MouseLeave, LFM.MouseLeave, LGM.MouseLeave, LHM.MouseLeave, LIM.MouseLeave
        On Error Resume Next
        Select Case CType(sender.BackColor, Color)
            Case BBF.Color : Exit Sub
        End Select
        sender.BackColor = BBF.Color
    End Sub

    ' The side labels draw and light as LMV does.
    Private Sub LAV_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LAV.Paint, LBV.Paint, LCV.Paint, LDV.Paint, LEV.Paint, LFV.Paint, LGV.Paint, LHV.Paint, LIV.Paint, LJV.Paint, LKV.Paint, LLV.Paint
        On Error Resume Next
        LMV_Paint(sender, e)
    End Sub

    Private Sub LDV_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LDV.MouseMove, LFV.MouseMove, LGV.MouseMove, LHV.MouseMove, LIV.MouseMove, LJV.MouseMove, LKV.MouseMove, LLV.MouseMove
        On Error Resume Next
        LMV_MouseMove(sender, e)
    End Sub

    ' Leaving a side label puts back its own pen from BeldaNixColor, the colour the designer gives it.
    Private Sub LDV_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDV.MouseLeave, LFV.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case Is = BOU.Color : Exit Sub
        End Select
        sender.BackColor = BOU.Color
    End Sub

    Private Sub LGV_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGV.MouseLeave, LIV.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case Is = COU.Color : Exit Sub
        End Select
        sender.BackColor = COU.Color
    End Sub

    Private Sub LHV_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LHV.MouseLeave, LKV.MouseLeave, LLV.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case Is = DOU.Color : Exit Sub
        End Select
        sender.BackColor = DOU.Color
    End Sub

    Private Sub LJV_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LJV.MouseLeave
        On Error Resume Next
        Select Case sender.BackColor
            Case Is = AOU.Color : Exit Sub
        End Select
        sender.BackColor = AOU.Color
    End Sub

    ' pbMini_Click left the window minimised with XIWindowState 1, so XIWindowResize gives back its
    ' opacity. Under Mono the form may still read Normal while the window manager holds it iconic:
    ' then no resize comes, so XIWindowResize is called here, and Activate asks the window manager
    ' to show the window.
    Private Sub TrayIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrayIcon.Click
        On Error Resume Next
        Me.WindowState = FormWindowState.Normal
        XIWindowResize()
        Me.Activate()
    End Sub

End Class
