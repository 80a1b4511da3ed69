Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub StartFillsTheThemeStyleBuildOptionAndFontLists()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Assert.True(.Visible)
                           ' Only lower bounds are checked, so the test holds however many skins,
                           ' styles, options and fonts the start finds, as long as each list was
                           ' filled.
                           Assert.True(.XIListViewSkins.XI_RowsCount > 100)
                           Assert.True(.XIListViewStyle.XI_RowsCount > 10)
                           Assert.True(.XIListViewSomething.XI_RowsCount > 10)
                           Assert.True(.XIListViewFont.XI_RowsCount > 0)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SavedDesignOpensAgainWithItsValues()
        OnUiThread(Sub()
                       Dim Folder As String = Path.Combine(Path.GetTempPath(), "BrateNorSave")
                       Directory.CreateDirectory(Folder)
                       Dim FileName As String = Path.Combine(Folder, "SaveTest.vb")
                       With AppForms.frmMain
                           ' The head text goes in through the Heads form's TDHT box, while the
                           ' check after opening reads XI_84HA5, so the save must carry the box's
                           ' text into that value.
                           AppForms.Heads.TDHT.Text = "Fourth Head"
                           BrateNor.Stream.XI_14FO1 = "DejaVu Sans"
                           BrateNor.Stream.XI_01COL4 = New Pen(Color.FromArgb(10, 20, 30))
                           BrateNor.Stream.XI_32AD5 = True
                           ' XISaveFileTry takes the file to write from LIX's text.
                           .LIX.Text = FileName
                           .XISaveFileTry()
                           Assert.True(File.Exists(FileName))
                           ' A save that worked clears the change flag.
                           Assert.False(BrateNor.Stream.XI_SaveChange)

                           ' Clearing the saved values first means the checks below pass only if
                           ' OpenSubType reads them back from the file.
                           BrateNor.Stream.XI_84HA5 = "" : BrateNor.Stream.XI_01COL4 = New Pen(Color.Black) : BrateNor.Stream.XI_32AD5 = False
                           ' PumpUntil processes messages for up to five seconds until
                           ' XI_ReleaseBuild turns True, so the open does not start while a build
                           ' is still running.
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild)
                           BrateNor.Stream.OpenSubType(FileName, "")
                           Assert.Equal("Fourth Head", BrateNor.Stream.XI_84HA5)
                           Assert.Equal("DejaVu Sans", BrateNor.Stream.XI_14FO1)
                           ' Colours are compared by ToArgb, since Color equality also compares
                           ' whether a colour is named and could fail for the same ARGB value.
                           Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), BrateNor.Stream.XI_01COL4.Color.ToArgb())
                           Assert.True(BrateNor.Stream.XI_32AD5)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub DesignGivenOnTheCommandLineKeepsItsOwnTheme()
        OnUiThread(Sub()
                       ' CreateDirectory returns the folder's DirectoryInfo, so one call both
                       ' makes the folder (or leaves an existing one) and gives its full path.
                       Dim Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BrateNorStart")).FullName
                       Dim Files = {Path.Combine(Folder, "Theme.vb"), Path.Combine(Folder, "Theme.xi"), Path.Combine(Folder, "Theme.xc")}
                       PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild)
                       ' The value is set before any save, so all three files carry "5", and each
                       ' program started from one is expected to print just that.
                       BrateNor.Stream.XI_56AS8 = "5"
                       AppForms.frmMain.LIX.Text = Files(0) : AppForms.frmMain.XISaveFileTry()
                       BrateNor.Stream.SaveAsTemplates(Files(1), "Templates")
                       BrateNor.Stream.SaveAsTemplates(Files(2), "Direct")
                       ' Each design starts the program from its command line (Program.Main).
                       For Each Given As String In Files
                           ' CodeBase is a file URI, so LocalPath turns it into a plain path for
                           ' mono; the design is the only argument, and output is redirected so it
                           ' can be read, which needs UseShellExecute off.
                           Dim Run As New ProcessStartInfo("mono", New Uri(GetType(StartTests).Assembly.CodeBase).LocalPath & " " & Given) With {.UseShellExecute = False, .RedirectStandardOutput = True}
                           Using Started As Process = Process.Start(Run)
                               ' A run that has not ended after 120000 ms, two minutes, is killed
                               ' so its output can still be read and the loop goes on.
                               If Not Started.WaitForExit(120000) Then Started.Kill()
                               Assert.Equal("5", Started.StandardOutput.ReadToEnd().Trim())
                           End Using
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub ALockedLanguageFileLeavesTheTextsAndStartGoesOn()
        OnUiThread(Sub()
                       Dim FileName As String = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BrateNorStart")).FullName, "Locked.txt")
                       File.WriteAllText(FileName, "LM_01ME2=Ny" & vbLf)
                       Dim Before As String = AppForms.frmMain.LAM.Text
                       ' FileShare.None makes every other open of the file fail until the Using
                       ' block ends, so OpenLanguages meets a file it cannot read.
                       Using Lock As New FileStream(FileName, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                           BrateNor.Languages.OpenLanguages(FileName)
                       End Using
                       ' Reaching this check means no exception left OpenLanguages, and the
                       ' unchanged text shows the locked file's line was not applied.
                       Assert.Equal(Before, AppForms.frmMain.LAM.Text)
                   End Sub)
    End Sub

End Class
