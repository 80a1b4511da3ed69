Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'File jobs from the header labels, the hidden main menu (its shortcut keys) and the tray menu...
    Private Sub LAM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LAM.Click, NewToolStripMenuItem1.Click, NewToolStripMenuItem2.Click
        On Error Resume Next
        'New design from the default template...
        Select Case XISaveAskFirst()
            Case False : Exit Sub
        End Select
        CheckDefaultTemplates()
        XI_LoadTemplates(XI_TemplatesPath & "Default.xi", "Templates")
        ' A new design has no control source file yet, so Save asks for one.
        LIX.Text = XI_TemplatesPath & "Default.xi"
    End Sub

    Private Sub LBM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LBM.Click, OpenToolStripMenuItem.Click, OpenToolStripMenuItem1.Click
        On Error Resume Next
        'Open a control source file, a template or a Direct template...
        Select Case XISaveAskFirst()
            Case False : Exit Sub
        End Select
        Dim OFD As New OpenFileDialog
        With OFD
            .Filter = "BrateNor (*.vb;*.xi;*.xc)|*.vb;*.xi;*.xc|Visual Basic (*.vb)|*.vb|XI Templates (*.xi)|*.xi|XC Direct (*.xc)|*.xc"
            .Title = "BrateNor..."
            Select Case .ShowDialog
                Case DialogResult.OK : XIOpenFile(.FileName)
            End Select
        End With
    End Sub

    Private Sub LCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LCM.Click, SaveToolStripMenuItem.Click, SaveToolStripMenuItem1.Click
        On Error Resume Next
        XISaveFileTry()
    End Sub

    Private Sub LDM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDM.Click, SaveAsToolStripMenuItem.Click, SaveAsToolStripMenuItem1.Click
        On Error Resume Next
        'Save as a template (.xi) or a Direct template (.xc)...
        Dim SFD As New SaveFileDialog
        With SFD
            .Filter = "XI Templates (*.xi)|*.xi|XC Direct (*.xc)|*.xc"
            .DefaultExt = "xi"
            .InitialDirectory = XI_TemplatesPath
            .Title = "BrateNor..."
            Select Case .ShowDialog
                Case DialogResult.OK : XISaveAsFile(.FileName)
            End Select
        End With
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ExitToolStripMenuItem1.Click
        On Error Resume Next
        CloseDown()
    End Sub

    Private Sub RecentFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecentFilesToolStripMenuItem.Click
        On Error Resume Next
        ShowRecent()
    End Sub

    Private Sub XITemplatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XITemplatesToolStripMenuItem.Click
        On Error Resume Next
        ShowTemplates()
    End Sub

    ' The file types frmMain_Load opens from the command line, told apart the same way.
    Friend Sub XIOpenFile(ByVal FileName As String)
        On Error Resume Next
        Select Case Strings.Right(UCase(FileName), 3)
            Case UCase(".vb") : OpenSubType(FileName, "")
            Case UCase(".xi") : XI_LoadTemplates(FileName, "Templates")
            Case UCase(".xc") : XI_LoadTemplates(FileName, "Direct")
        End Select
    End Sub

    Friend Sub XISaveAsFile(ByVal FileName As String)
        On Error Resume Next
        Select Case Strings.Right(UCase(FileName), 3)
            Case UCase(".xi")
                SaveAsTemplates(FileName, "Templates")
                ' The templates list is read from the Templates folder.
                LoadTemplates()
            Case UCase(".xc")
                SaveAsTemplates(FileName, "Direct")
        End Select
    End Sub

    ' Asks to save an unsaved change as the lists do; False when the user cancels or the save fails.
    Private Function XISaveAskFirst() As Boolean
        On Error Resume Next
        XISaveAskFirst = True
        Select Case XI_SaveChange
            Case True
                XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                Select Case Ask.XI_YESMSG
                    Case XI_TRUE : XISaveFileTry() : XISaveAskFirst = Not XI_SaveChange
                End Select
                Select Case Ask.XI_CANMSG
                    Case XI_TRUE : XISaveAskFirst = False
                End Select
        End Select
    End Function

End Class
