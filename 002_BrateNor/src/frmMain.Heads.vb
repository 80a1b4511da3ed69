Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ctrl+H and the "Head Options" label open the Heads dialog. Unlike About and Options it is
    ''' not disposed first: SetNewSettings reads the boxes of this default instance. Shown with
    ''' ShowDialog, its Close only hides it, so the boxes keep their values after it closes.
    ''' </summary>
    Private Sub HeadOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles HeadOptionsToolStripMenuItem.Click, LFV.Click
        On Error Resume Next
        Heads.ShowDialog()
    End Sub
End Class
