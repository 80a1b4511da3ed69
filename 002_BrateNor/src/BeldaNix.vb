' Shows a topmost loading window while the application's startup steps run, then hands control to
' frmMain. Load sets up painting and arms TmLoad. TmLoad's tick runs each loading step in a fixed
' order, writing a status line to LAIN.Text and repainting pbBody before each step. pbBody_Paint
' draws that text near its bottom edge, so the window shows progress between steps. When the steps
' finish, TmHide hides this window after 500 ms and starts frmMain.TmLoad.
Imports System.Drawing.Drawing2D


Public Class BeldaNix
    ''' <summary>
    ''' One pen is shared by all three paint handlers for the border and the BodyWave calls, so the
    ''' frame colour is set in one place.
    ''' </summary>
    Private FrameColor As New Pen(Color.FromArgb(56, 56, 76))


    Private Sub BeldaNix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Cursor.Current = Cursors.WaitCursor
        LAIN.Text = "Loading: BrateNor..."
        ' DoEvents lets the window paint the first status text before any loading work starts.
        Application.DoEvents()
        Me.TopMost = True
        ' The loading work runs from a timer instead of inside Load, so the window can appear
        ' first.
        TmLoad.Interval = 700 : TmLoad.Enabled = True
    End Sub

    Private Sub pbText_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbText.Paint
        On Error Resume Next
        frmMain.XIListViewGuide.BodyWave(sender, e, 45, FrameColor, 3, True, False)

        e.Graphics.DrawIcon(My.Resources.Resources.XIG256x256, 212, -72)
        frmMain.XIListViewGuide.FolioText(sender, e, "XI", 4, 15, Me.Font.Name, 50, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        frmMain.XIListViewGuide.FolioText(sender, e, "Bralerio...", 18, 20, Me.Font.Name, 10, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
        frmMain.XIListViewGuide.FolioText(sender, e, "Bright Pixel Studio...", 89, 77, Me.Font.Name, 7, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
    End Sub


    Private Sub BeldaNix_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        On Error Resume Next
        Call frmMain.XIListViewGuide.BodyWave(sender, e, 45, FrameColor, 3, True, True)
        ' Width - 1 and Height - 1 keep the border inside the client area. For a 400x300 form, the
        ' rectangle covers pixels 0 to 399 across and 0 to 299 down.
        e.Graphics.DrawRectangle(FrameColor, 0, 0, sender.Width - 1, sender.Height - 1)
    End Sub

    Private Sub pbBody_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbBody.Paint
        On Error Resume Next
        Call frmMain.XIListViewGuide.BodyWave(sender, e, 45, FrameColor, 3, True, False)
        Call frmMain.XIListViewGuide.FolioEffect(sender, e, False, LinearGradientMode.Vertical, False, True, 30)
        ' The status text sits 15 pixels from the left and 25 pixels above the bottom of pbBody.
        Call frmMain.XIListViewGuide.FolioText(sender, e, LAIN.Text, 15, sender.Height - 25, Me.Font.Name, 7, FontStyle.Bold, Pens.WhiteSmoke, TextFormatFlags.Default)
    End Sub

    Private Sub TmLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmLoad.Tick
        On Error Resume Next
        ' The timer is switched off first, so this loading sequence runs once.
        TmLoad.Enabled = False
        ' This runs before any file under Stream's paths is written or read.
        Call Stream.MakeDocumentsPath()
        Me.TopMost = False
        LAIN.Text = "Loading: Build System Options..."
        ' DoEvents plus the Invalidate below let pbBody repaint with the new LAIN text before the
        ' next step holds the thread. The same pair follows every status change in this method.
        Application.DoEvents()
        pbBody.Invalidate()

        'Check for Options outside of current path.
        Select Case IO.File.Exists(Stream.XI_OptionsPath & "Settings.txt")
            Case Is = False : Call Stream.SaveOptions(Stream.XI_OptionsPath & "Settings.txt")
        End Select
        Call Stream.LoadOptions(Stream.XI_OptionsPath & "Settings.txt")

        LAIN.Text = "Loading: Custom Language file..."
        Application.DoEvents()
        pbBody.Invalidate()

        'Check for Language outside of current path.
        Select Case Languages.XI_LanguagesCurrent
            Case Is = Languages.AutoShowString : Languages.AutoLanguages()
            Case Else : Languages.OpenLanguages(Languages.XI_LanguagesPath & Languages.XI_LanguagesCurrent & ".txt")
        End Select

        LAIN.Text = "Loading: Preview and Build Section..."
        Application.DoEvents()
        pbBody.Invalidate()
        Call frmMain.XI_NewBuild()
        Call frmMain.XIListViewSomething.XI_PageGoFirst()

        LAIN.Text = "Loading: Recent Project files..."
        Application.DoEvents()
        pbBody.Invalidate()
        Call Stream.LoadRecent(Stream.XI_RecentPath & "Recent.txt")

        LAIN.Text = "Loading: BeldaNix Build Templates..."
        Application.DoEvents()
        pbBody.Invalidate()
        Call frmMain.LoadTemplates()

        LAIN.Text = "Loading: Windows Font Section..."
        Application.DoEvents()
        pbBody.Invalidate()
        Call frmMain.LoadFontOptions()


        LAIN.Text = "Loading: Costom Text Section..."
        Application.DoEvents()
        pbBody.Invalidate()
        Call Stream.LoadTextSection()
        Call frmMain.AddTextFun()
        Call frmMain.SetStreamColors()
        Call frmMain.GetStreamColors()

        ' The red, green and blue bytes of Stream.XI_01COL4 are passed after the colour calls
        ' above have run, each in the range 0 to 255.
        Call frmMain.UpdatePlate(Stream.XI_01COL4.Color.R, _
                                 Stream.XI_01COL4.Color.G, _
                                 Stream.XI_01COL4.Color.B, 1, 1)

        ' XI_ReleaseBuild is set only after all the loading steps above have run.
        Stream.XI_ReleaseBuild = True
        Application.DoEvents()
        LAIN.Text = "Finalizing: System is Ready to Startup..."
        pbBody.Invalidate()
        ' TmHide leaves the final message on screen for 500 ms before the window hides.
        TmHide.Interval = 500 : TmHide.Enabled = True
    End Sub

    Private Sub TmHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmHide.Tick
        On Error Resume Next
        TmHide.Enabled = False
        Cursor.Current = Cursors.Default
        Me.TopMost = False
        ' The window is hidden, not closed, and frmMain.TmLoad then fires after 100 ms to continue
        ' startup.
        Me.Hide()
        frmMain.TmLoad.Interval = 100
        frmMain.TmLoad.Enabled = True
    End Sub

    Private Sub pbText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbText.Click

    End Sub
End Class
