Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub LDV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDV.Click, BuildOptionsToolStripMenuItem.Click
        On Error Resume Next
        ShowBuildOptions()
    End Sub

    Private Sub LIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LIV.Click, CustomFontsToolStripMenuItem.Click
        On Error Resume Next
        ShowFontOptions()
    End Sub

    Private Sub VariableTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariableTextToolStripMenuItem.Click
        On Error Resume Next
        ' LLV is hidden without a Professional key, and the menu item goes no further than it.
        Select Case LLV.Visible
            Case True : ShowVariableText()
        End Select
    End Sub

    Private Sub LKV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LKV.Click, SearchToolStripMenuItem.Click
        On Error Resume Next
        ShowSearch()
    End Sub

    Private Sub ShowSearch()
        On Error Resume Next

        Select Case plBralerio.Controls(0).Name
            Case "plBoss" : Exit Sub
        End Select

        ' frmMain_Load clears plBralerio, so the search panel is added back as the lists are.
        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(plBoss)
        plBoss.Visible = True
        txtSearch.Focus()
    End Sub

End Class
