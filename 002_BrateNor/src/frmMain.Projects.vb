Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Visual Studio project, Properties, Help, XI Communicate and About...
    Private Sub LEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LEM.Click, OpenProjectToolStripMenuItem.Click, OpenProjectToolStripMenuItem1.Click
        On Error Resume Next
        ' The same save question as before a design is opened: Yes saves, Cancel leaves.
        Select Case XI_SaveChange
            Case True
                XI_Question("Save Project...", Languages.LV_04XI1 & "...", "", Languages.LV_01XI2, Languages.LV_01XI3, Languages.LV_01XI1)
                Select Case Ask.XI_YESMSG
                    Case XI_TRUE
                        XISaveFileTry()
                End Select
                Select Case Ask.XI_CANMSG
                    Case XI_TRUE
                        Exit Sub
                End Select
        End Select
        ' Index 1 (open the project) never asks for a build.
        XtremeIndex = 1
        XIProjectFileDialog()
    End Sub

    Private Sub ViewProjectFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewProjectFileToolStripMenuItem.Click
        On Error Resume Next
        ' Index 2: "Automatically open last building" asks for a build ({F5}).
        XtremeIndex = 2
        ShellandWait(Stream.GetProjectFile)
    End Sub

    Private Sub ViewContrfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewContrfileToolStripMenuItem.Click
        On Error Resume Next
        ' LIX shows the design's control source file once it has one, as XISaveFileTry reads it.
        Select Case Microsoft.VisualBasic.Right(LIX.Text, 3)
            Case ".vb"
                ' Index 3: the two "generate source code" boxes ask for {F5} or ^{F5}.
                XtremeIndex = 3
                ShellandWait(LIX.Text)
        End Select
    End Sub

    Private Sub TmXtreme_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmXtreme.Tick
        On Error Resume Next
        ' Stopped first, so the keys go once to the window in front.
        TmXtreme.Enabled = False
        SendKeys.Send(XtremeCommand)
    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, PropertiesToolStripMenuItem.Click
        On Error Resume Next
        LFM_Click(sender, e)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        LGM_Click(sender, e)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        On Error Resume Next
        LHM_Click(sender, e)
    End Sub

    Private Sub XICommunicateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XICommunicateToolStripMenuItem.Click
        On Error Resume Next
        LMV_Click(sender, e)
    End Sub

End Class
