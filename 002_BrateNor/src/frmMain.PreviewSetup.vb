' Handles parts of the main form: running an external build step and reacting after it ends,
' choosing and opening a .vbproj project, the drop-down menu and label handlers, swapping the text
' list view into the panel, and rebuilding the preview theme. Stream.GetProjectFile is state
' shared between routines: XIProjectFileDialog sets it, and ShellandWait does nothing while it is
' empty. Preview refresh starts at XIPreviewBuildUpdate. XIPreviewSetup pushes settings held in
' Stream into XIListViewBuild between NinkaUpdate(False) and NinkaUpdate(True), and
' XIPreviewColors then copies its colors and names onto the preview labels. Every routine uses On
' Error Resume Next, so a failing statement is skipped and the next one still runs.
Imports System.Data.OleDb
Imports System.Net.Dns
Imports System.Windows.Forms
Imports DrareLor.EyeFloatControl
Imports DrareLor.DrareLor
Imports BrateNor.xiGlobal

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Xtreme Build System(s)...
    'Fold system independently and options...
    Public Sub ShellandWait(ByVal ProcessPath As String)
        ' Errors are skipped silently. If Process.Start fails, the wait and close calls also fail
        ' quietly, and the option checks below still run.
        On Error Resume Next
        ' Nothing is launched until a project file has been chosen, through XIProjectFileDialog or
        ' elsewhere.
        Select Case Stream.GetProjectFile
            Case Is = ""
                Exit Sub
            Case Else
                'Initialize the Xtreme Build...
                GetProcessesCount = Process.GetProcesses.Count
                ' The process count is taken before the launch and compared again only after this
                ' process has exited.
                Dim p As New Process
                p.StartInfo.FileName = ProcessPath
                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                p.Start()
                p.WaitForExit()
                p.Close()

                Dim XI_XtremeBuild As Boolean
                XI_XtremeBuild = False
                ' Picks the key string for the follow-up action. The strings use SendKeys key
                ' notation, where ^ stands for Ctrl. With index 3, both options are checked in
                ' turn and the file option wins when both are ticked, leaving "^{F5}". Index 1
                ' never sets the flag, so it never starts the timer.
                Select Case XtremeIndex
                    Case 1
                        Select Case Options.CH_AutoOpenProject.Checked
                            Case True
                                XI_XtremeBuild = False
                        End Select
                    Case 2
                        Select Case Options.CH_AutoOpenBuild.Checked
                            Case True
                                XtremeCommand = "{F5}" : XI_XtremeBuild = True
                        End Select
                    Case 3
                        Select Case Options.CH_AutoBuildProject.Checked
                            Case True
                                XtremeCommand = "{F5}" : XI_XtremeBuild = True
                        End Select
                        Select Case Options.CH_AutoBuildFile.Checked
                            Case True
                                XtremeCommand = "^{F5}" : XI_XtremeBuild = True
                        End Select
                End Select
                '
                Select Case XI_XtremeBuild
                    Case True
                        ' The timer starts only if the number of running processes differs from
                        ' the count taken before launch. For example, 120 before and 121 now
                        ' enables it with a 3000 ms interval. If the count is equal, nothing
                        ' follows.
                        Select Case Process.GetProcesses.Count
                            Case Is <> GetProcessesCount
                                TmXtreme.Interval = 3000
                                TmXtreme.Enabled = True
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Lets the user pick a project and opens it with its associated program. If the dialog is
    ''' cancelled, the earlier Stream.GetProjectFile is kept, and that earlier file is opened again.
    ''' </summary>
    Private Sub XIProjectFileDialog()
        On Error Resume Next
        Dim OFD As New OpenFileDialog
        With OFD
            .CheckFileExists = True
            .CheckPathExists = True
            .Filter = "Microsoft Visual Studio (*.vbproj)|*.vbproj"
            .Title = "BrateNor..."
            '
            If .ShowDialog = DialogResult.OK Then
                ' ".vbproj" is exactly 7 characters. The last 7 characters of the name are
                ' lowercased and compared, so a differently cased extension still passes, and any
                ' other file is never stored even if the filter is bypassed.
                Select Case LCase(Microsoft.VisualBasic.Right(.FileName, 7))
                    Case Is = ".vbproj"
                        Stream.GetProjectFile = .FileName
                End Select
            End If
        End With
        '
        Select Case Stream.GetProjectFile
            Case Is = ""
                Exit Sub
            Case Else
                ' Process.Start on a document path uses the shell association. The existence check
                ' keeps a stale stored path from being started.
                Select Case System.IO.File.Exists(Stream.GetProjectFile)
                    Case True
                        Process.Start(Stream.GetProjectFile)
                End Select
        End Select
    End Sub
    'Folio and File drop down menu driver(s)...
    Private Sub LFM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LFM.Click
        On Error Resume Next
        'Options dialog window...
        Select Case Stream.XI_ReleaseBuild
            Case True
                Options.Dispose()
                Options.ShowDialog()
        End Select
        '
    End Sub

    Private Sub LGM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LGM.Click
        On Error Resume Next
        'Bralerio Help control...
        Select Case System.IO.File.Exists(Application.StartupPath & "\Help.pdf")
            Case True : Process.Start(Application.StartupPath & "\Help.pdf")
        End Select
    End Sub

    Private Sub LHM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LHM.Click
        On Error Resume Next
        'Information control...
        Select Case Stream.XI_ReleaseBuild
            Case True
                ' Uses the same dispose-then-show pattern and the same XI_ReleaseBuild gate as the
                ' Options menu.
                About.Dispose()
                About.ShowDialog()
        End Select
    End Sub

    Private Sub LIM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LIM.Click
        On Error Resume Next
        'Status indexing window...
        XIUndoUsing(0)
        '
    End Sub
    'VBTextGrid listview system for page object(s)...
    Private Sub LLV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLV.Click
        On Error Resume Next
        ShowVariableText()
        '
    End Sub

    Private Sub ShowVariableText()
        On Error Resume Next
        ' In independent mode the panel is never switched.
        Select Case XIIndependent
            Case True : Exit Sub
        End Select
        ' If the list view is already the panel's first control, the routine leaves early, so
        ' repeated clicks neither clear the panel nor rerun the search.
        Select Case plBralerio.Controls(0).Name
            Case Is = "XIListViewText" : Exit Sub
        End Select
        '
        XIListViewText.Visible = False
        plBralerio.Controls.Clear()
        plBralerio.Controls.Add(XIListViewText)
        XIListViewText.Dock = DockStyle.Fill
        XIListViewText.TabIndex = 0
        XIListViewText.Focus()
        With XIListViewText
            ' The result of XI_PageSearch leads to no differing action here, so only the call's
            ' own effects on the list view matter.
            Select Case .XI_PageSearch(Stream.XI_30FO1, 4, 1, True, False, 0)
                Case 0
                Case 1
                Case 2
            End Select
        End With
        XIListViewText.Visible = True
        ' These shared indices are set before XIGetPageInfo runs.
        SharedControl = 5
        CurrentListView = 7
        XIGetPageInfo()
    End Sub
    'Access status monitoring system...
    Private Sub LMV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LMV.Click
        On Error Resume Next
        ' The notes file beside the executable is opened in Notepad, quoted so its path arrives whole.
        System.Diagnostics.Process.Start("notepad.exe", """" & System.Windows.Forms.Application.StartupPath & "\Settings\Communicate.txt""")
    End Sub

    ''' <summary>
    ''' Together with MouseMove, this gives a hover effect: XOU.Color while the pointer moves over
    ''' the label, and DOU.Color once it leaves. sender is Object, so BackColor is reached through
    ''' late binding.
    ''' </summary>
    Private Sub LMV_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LMV.MouseLeave
        On Error Resume Next
        ' If the color is already right, it is not assigned again. This matters because these
        ' mouse events fire repeatedly.
        Select Case sender.BackColor
            Case Is = DOU.Color : Exit Sub
        End Select
        '
        sender.BackColor = DOU.Color
    End Sub

    Private Sub LMV_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LMV.MouseMove
        On Error Resume Next
        ' MouseMove fires for every pointer movement, so the check skips the assignment once the
        ' hover color is set.
        Select Case sender.BackColor
            Case Is = XOU.Color : Exit Sub
        End Select
        '
        sender.BackColor = XOU.Color
    End Sub

    Private Sub LMV_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LMV.Paint
        On Error Resume Next
        ' The label is drawn in layers: a vertical gradient fill, then an outline shape, then
        ' centred bold text. LUC_Paint uses the same steps.
        XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 20)
        XIListViewGuide.BodyShape(sender, e, 8, Pens.WhiteSmoke, 1, True, True)
        ' Color.FromArgb with only R, G and B sets alpha to 255, so the text pen is always opaque
        ' even if ForeColor is translucent.
        Dim TFP As New System.Drawing.Pen(Color.FromArgb(sender.ForeColor.R, sender.ForeColor.G, sender.ForeColor.B))
        XIListViewGuide.FolioText(sender, e, sender.Text, 2, 3, "Segoe Condensed", 8, FontStyle.Bold, TFP, TextFormatFlags.HorizontalCenter)
        ' Because errors resume at the next statement, the pen is still disposed when FolioText
        ' fails.
        TFP.Dispose()
        '
    End Sub
    'Provides access to shared expression strings(s)...
    Private Sub LUC_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LUC.Paint
        On Error Resume Next
        XIListViewGuide.FolioEffect(sender, e, True, System.Drawing.Drawing2D.LinearGradientMode.Vertical, False, True, 20)
        XIListViewGuide.BodyShape(sender, e, 8, Pens.WhiteSmoke, 1, True, True)
        ' The pen is built the same way as for LMV, so both labels render identically apart from
        ' their text and colors.
        Dim TFP As New System.Drawing.Pen(Color.FromArgb(sender.ForeColor.R, sender.ForeColor.G, sender.ForeColor.B))
        XIListViewGuide.FolioText(sender, e, sender.Text, 2, 3, "Segoe Condensed", 8, FontStyle.Bold, TFP, TextFormatFlags.HorizontalCenter)
        TFP.Dispose()
        '
    End Sub
    'Package, Skin and theme system update for XILiveView inheritance...
    Public Sub XIPreviewBuildUpdate()
        On Error Resume Next
        ' The theme index and style name stored in Stream drive the rebuild. XIPreviewSetup
        ' already ends with XIPreviewColors, so the labels are refreshed again here before
        ' XI_SaveChange is raised.
        XIPreviewSetup(Stream.XI_56AS8, Stream.XI_57AS8)
        XIPreviewColors()
        Stream.XI_SaveChange = True
        '
    End Sub

    Public Sub XIPreviewColors()
        On Error Resume Next
        ' In independent mode only the version caption is written. No colors or other captions
        ' change.
        Select Case XIIndependent
            Case True
                LAP.Text = XIListViewGuide.XI_VersionBuild
                Exit Sub
        End Select
        '
        pbPreview.BackColor = XIListViewBuild.XI_ColorGround.Color
        XI_Elevation.BackColor = pbPreview.BackColor
        LAP.BackColor = pbPreview.BackColor
        LAP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        LAP.Text = XIListViewGuide.XI_VersionBuild
        '
        LBP.BackColor = pbPreview.BackColor
        LBP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        LBP.Text = "T/" & XIListViewBuild.XI_ThemesName
        '
        LCP.BackColor = pbPreview.BackColor
        LCP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        ' XI_31AD5 is the same flag that makes XIPreviewSetup load a background image, so the
        ' style caption then reads "S/Image" instead of the style name.
        Select Case Stream.XI_31AD5
            Case False
                LCP.Text = "S/" & XIListViewBuild.XI_StyleName
            Case True
                LCP.Text = "S/Image"
        End Select
        '
        LDP.BackColor = pbPreview.BackColor
        LDP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        LDP.Text = "F/" & Stream.XI_14FO1
        '
        LEP.BackColor = pbPreview.BackColor
        LEP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        LEP.Text = "H/Floating " & THE.Text
        '
        LFP.BackColor = pbPreview.BackColor
        LFP.ForeColor = XIListViewBuild.XI_ColorHeadText.Color
        '
    End Sub

    Public Sub XIPreviewSetup(ByVal ThemeIndex As Integer, ByVal StyleName As String)
        On Error Resume Next
        With XIListViewBuild
            ' Every list-view change below is made between NinkaUpdate(False) here and
            ' NinkaUpdate(True) at the end of the routine.
            .NinkaUpdate(False)
            .XI_OverrideHeads = Stream.XI_36XN8
            .XI_OverrideShows = Stream.XI_37XN8
            .XI_GridWidth = Stream.XI_55GW1
            .XI_PageCyklus = Stream.XI_14UC0
            .XI_RowCyklus = Stream.XI_15UC0
            .XI_SystemBasic(StyleName, TEE.Text, TFE.Text, Stream.XI_97GX7, Stream.XI_98GX7, Stream.XI_41ER0, Stream.XI_42ER0, Stream.XI_88YO9, Stream.XI_43ER0, Stream.XI_44ER0, Stream.XI_11AP1, Stream.XI_12AP1, Stream.XI_74BK8, Stream.XI_45ER0, Stream.XI_46ER0, Stream.XI_71CS2, Stream.XI_24DS1, Stream.XI_25DS1, Stream.XI_26DS1, Stream.XI_69RM0)
            ' Only theme index 1 passes the five stored colors and applies the image, Aston,
            ' Crazy, Miranda, row-highlight, grid and rating extras. Any other index passes
            ' Nothing for those colors and runs only the XI_ThemesBasic sequence.
            Select Case ThemeIndex
                Case 1
                    ' XI_ThemesBasic can be called up to four times. The first call passes Nothing
                    ' for both XI_06COL4 and XI_07COL4. Each flag then adds a call carrying its
                    ' own color, and the nested check runs last, so when both flags are set the
                    ' final call carries both. For example, with XI_20DS1 true and XI_21DS1 false,
                    ' two calls run and the last one passes XI_06COL4 only.
                    .XI_ThemesBasic(Stream.XI_01COL4, Stream.XI_02COL4, Stream.XI_03COL4, Stream.XI_04COL4, Stream.XI_05COL4, Stream.XI_27DS1, Stream.XI_28DS1, Nothing, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Nothing)
                    Select Case Stream.XI_20DS1
                        Case True : .XI_ThemesBasic(Stream.XI_01COL4, Stream.XI_02COL4, Stream.XI_03COL4, Stream.XI_04COL4, Stream.XI_05COL4, Stream.XI_27DS1, Stream.XI_28DS1, Stream.XI_06COL4, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Nothing)
                    End Select
                    Select Case Stream.XI_21DS1
                        Case True : .XI_ThemesBasic(Stream.XI_01COL4, Stream.XI_02COL4, Stream.XI_03COL4, Stream.XI_04COL4, Stream.XI_05COL4, Stream.XI_27DS1, Stream.XI_28DS1, Nothing, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Stream.XI_07COL4)
                    End Select
                    Select Case Stream.XI_20DS1
                        Case True
                            Select Case Stream.XI_21DS1
                                Case True : .XI_ThemesBasic(Stream.XI_01COL4, Stream.XI_02COL4, Stream.XI_03COL4, Stream.XI_04COL4, Stream.XI_05COL4, Stream.XI_27DS1, Stream.XI_28DS1, Stream.XI_06COL4, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Stream.XI_07COL4)
                            End Select
                    End Select
                    Select Case Stream.XI_31AD5
                        ' When no image is used, the background is reset with an empty path and
                        ' ImageLayout.None, so an image from an earlier setup is not kept.
                        Case False : .XI_ImageBackground("", ImageLayout.None, Nothing, Nothing, Nothing, False, False, True, False)
                        Case True : .XI_ImageBackground(Stream.XI_31AD6, ImageLayout.Center, Stream.XI_01IML4, Stream.XI_02IML4, Stream.XI_03IML4, False, False, True, True)
                    End Select
                    Select Case Stream.XI_32AD5
                        ' Both branches pass the same colors and differ only in the final Boolean,
                        ' which equals the flag itself.
                        Case False : .XI_ThemesAston(Stream.XI_01ATL4, Stream.XI_02ATL4, Stream.XI_03ATL4, False)
                        Case True : .XI_ThemesAston(Stream.XI_01ATL4, Stream.XI_02ATL4, Stream.XI_03ATL4, True)
                    End Select
                    Select Case Stream.XI_33AD5
                        ' XI_ThemesCrazy is called only when XI_33AD5 is set. When it is clear,
                        ' nothing here undoes an earlier call.
                        Case True : .XI_ThemesCrazy(Stream.XI_01AZL4, Stream.XI_02AZL4, Stream.XI_03AZL4, Stream.XI_04AZL4, True, True)
                    End Select
                    Select Case Stream.XI_36AD5
                        Case False : .XI_ThemesMiranda(Stream.XI_01IMA4, Stream.XI_36AD6, Stream.XI_36AD7, False)
                        Case True : .XI_ThemesMiranda(Stream.XI_01IMA4, Stream.XI_36AD6, Stream.XI_36AD7, True)
                    End Select
                    Select Case Stream.XI_25PO1
                        Case False : .XI_RowUplight(Nothing, False)
                        Case True : .XI_RowUplight(Stream.XI_10COL4, True)
                    End Select
                    Select Case Stream.XI_74CS2
                        Case True : .XI_ThemesGrid(Stream.XI_09COL4)
                    End Select
                    ' The rating preview is created only for theme index 1 with XI_COLINDEX 8.
                    Select Case XI_COLINDEX
                        Case 8
                            XIPreviewRatingCreate()
                    End Select
                Case Else
                    .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, Stream.XI_27DS1, Stream.XI_28DS1, Nothing, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Nothing)
                    Select Case Stream.XI_20DS1
                        Case True : .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, Stream.XI_27DS1, Stream.XI_28DS1, Stream.XI_06COL4, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Nothing)
                    End Select
                    Select Case Stream.XI_21DS1
                        Case True : .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, Stream.XI_27DS1, Stream.XI_28DS1, Nothing, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Stream.XI_07COL4)
                    End Select
                    Select Case Stream.XI_20DS1
                        Case True
                            Select Case Stream.XI_21DS1
                                Case True : .XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, Stream.XI_27DS1, Stream.XI_28DS1, Stream.XI_06COL4, ThemeIndex, Stream.XI_22DS1, Stream.XI_41BN5, Stream.XI_43BN5, Stream.XI_42BN5, Stream.XI_23DS1, Stream.XI_72CS2, Stream.XI_73CS2, Stream.XI_53ET3, TAE.Text, TBE.Text, TCE.Text, TDE.Text, Stream.XI_07COL4)
                            End Select
                    End Select
            End Select
            ' When an override flag is clear, the override is set to 0. Note that the row override
            ' is gated by XI_58FT3 but takes its value from XI_57FT2.
            Select Case Stream.XI_57FT3
                Case False : .XI_OverrideTextHeads = 0
                Case True : .XI_OverrideTextHeads = Stream.XI_57FT1
            End Select
            Select Case Stream.XI_58FT3
                Case False : .XI_OverrideTextRows = 0
                Case True : .XI_OverrideTextRows = Stream.XI_57FT2
            End Select
            Select Case Stream.XI_34AD5
                Case False : .XI_IndexMotion(False, Stream.XI_34AD6, Stream.XI_35AD5)
                Case True : .XI_IndexMotion(True, Stream.XI_34AD6, Stream.XI_35AD5)
            End Select
        End With
        '
        BackColor = Color.FromArgb(68, 68, 88)
        ' The labels are recoloured before NinkaUpdate(True) closes the update.
        XIPreviewColors()
        XIListViewBuild.NinkaUpdate(True)
        XIListViewBuild.XI_FocusForce = False
        ' XI_PlateRelease is raised only after the whole setup has run, so it is set even if
        ' individual theme calls failed and were skipped.
        XI_PlateRelease = True
        '
    End Sub

End Class
