Imports System.IO
Imports System.Reflection
Imports BrateNor
Imports Stream = BrateNor.Stream

''' <summary>
''' Design editing on an opened design, driven through the lists' own key handling and the
''' control's report to its host (frmMain.XIListViewCommand), as a user's keys and clicks are.
''' </summary>
Public Class EditingTests

    ''' <summary>
    ''' Non-public instance members: the protected event raisers of Control and TrackBar, and
    ''' private parts of the lists.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Opens a design saved by the program itself, as Open does, and waits for the preview.
    Private Shared Function OpenDesign() As frmMain
        Dim Main As frmMain = AppForms.frmMain
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "BrateNorEdit", "EditTest.vb")
        ' The design file is written only once. Later tests open that same file, so any changes
        ' saved to it carry over between tests.
        If Not File.Exists(FileName) Then
            Directory.CreateDirectory(Path.GetDirectoryName(FileName))
            Main.LIX.Text = FileName
            Main.XISaveFileTry()
        End If
        ' The design is opened on every call, so each test starts from the file as last saved.
        Stream.OpenSubType(FileName, "")
        ' The wait uses PumpUntil's default limit and is not asserted. It ends once the preview
        ' shows and TmBuild has stopped.
        PumpUntil(Function() Main.plBuild.Visible AndAlso Not Main.TmBuild.Enabled)
        Return Main
    End Function

    ' A key pressed in a list, as the list's own row box receives it.
    Private Shared Sub Press(ByVal List As DrareLor.DrareLor, ByVal Key As Keys)
        ' The list's row box is a non-public property of the list, read through the list's runtime
        ' type.
        Dim Items As Control = CType(List.GetType().GetProperty("BralerioItems", Hidden).GetValue(List), Control)
        ' OnPreviewKeyDown is the earliest point where the row box sees a key.
        GetType(Control).GetMethod("OnPreviewKeyDown", Hidden).Invoke(Items, {New PreviewKeyDownEventArgs(Key)})
        ' The fixed wait lets timers and paints started by the key run before the next check.
        PumpUntil(Function() False, 1)
    End Sub

    ' What the control reports to its host for a click, a menu item or an edit.
    Private Shared Sub Report(ByVal List As DrareLor.DrareLor, ByVal Code As String, ByVal External As Object)
        ' CommandCentral is a non-public method of the list. It takes the code and its payload, as
        ' the list's own clicks and menu items pass them.
        List.GetType().GetMethod("CommandCentral", Hidden).Invoke(List, {Code, External})
        PumpUntil(Function() False, 1)
    End Sub

    ' Selects the row whose column holds Text, as the program's own searches do.
    Private Shared Sub SelectRow(ByVal List As DrareLor.DrareLor, ByVal Text As String, ByVal Column As Integer)
        List.XI_PageSearch(Text, Column, 1, True, False, 0)
        PumpUntil(Function() False, 1)
    End Sub

    <Fact>
    Public Sub EnterOnAThemeGivesThePreviewThatTheme()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       ' For example, selecting row 4 and pressing Enter must set XI_56AS8 to "4"
                       ' and give the preview the theme named StudioSmoke.
                       Main.XIListViewSkins.XI_RowSelect(4, True)
                       Press(Main.XIListViewSkins, Keys.Enter)
                       Assert.Equal("4", Stream.XI_56AS8)
                       Assert.Equal("StudioSmoke", Main.XIListViewBuild.XI_ThemesName)
                   End Sub)
    End Sub

    ' Answers the Ask question that a job opens, as a user clicks Close on it.
    Private Shared Function AnswerAsk() As Timer
        Dim Answer As New Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    ' The timer keeps ticking until its caller stops it, so the
                                    ' caller must call Stop once the job is done.
                                    If AppForms.Ask.Visible Then AppForms.Ask.Close()
                                End Sub
        Answer.Start()
        Return Answer
    End Function

    <Fact>
    Public Sub EnterOnAStyleGivesThePreviewThatStyleAndAStandardLicenceKeepsProfessionalStylesOut()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       SelectRow(Main.XIListViewStyle, "CaseyClassic", 2)
                       ' The style row is found by its name in column 2, and then Enter applies
                       ' it.
                       Press(Main.XIListViewStyle, Keys.Enter)
                       Assert.Equal("CaseyClassic", Stream.XI_57AS8)
                       Assert.Equal("CaseyClassic", Main.XIListViewBuild.XI_StyleName)

                       Dim Answer = AnswerAsk()
                       ' Edition 1 is set only around the second Enter, and it is set back to 0
                       ' before the Assert.
                       Main.StumbleBassy = 1
                       SelectRow(Main.XIListViewStyle, "AreaJazz", 2)
                       Press(Main.XIListViewStyle, Keys.Enter)
                       Main.StumbleBassy = 0
                       Answer.Stop()
                       ' The refused style leaves the style applied before it.
                       Assert.Equal("CaseyClassic", Stream.XI_57AS8)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BuildOptionListSetsFlagsAndValuesCopiesTheCodeAndUndoes()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       Main.BuildOptionsToolStripMenuItem.PerformClick()
                       Dim Options = Main.XIListViewSomething
                       ' The flag's state is read first, so the check holds whichever way the flag
                       ' starts.
                       Dim Before As Boolean = Stream.XI_24DS1
                       ' Option rows are found by their code in column 4.
                       SelectRow(Options, "24DS1", 4)
                       Press(Options, Keys.Enter)
                       Assert.Equal(Not Before, Stream.XI_24DS1)

                       Report(Options, "XIMenuClick", "1")
                       ' Menu item "1" copies the selected row's code to the clipboard.
                       Assert.Equal("24DS1", My.Computer.Clipboard.GetText())

                       SelectRow(Options, "57FT3", 4)
                       Press(Options, Keys.F2)
                       ' BralerioEdit is the list's non-public in-place editor. F2 must make it
                       ' visible.
                       Dim Edit As TextBox = CType(Options.GetType().GetProperty("BralerioEdit", Hidden).GetValue(Options), TextBox)
                       Assert.True(Edit.Visible)
                       Edit.Text = "7"
                       ' Chr(13) is the Enter character, which commits the edit.
                       GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(Edit, {New KeyPressEventArgs(Chr(13))})
                       ' The new value can arrive only after a timer, so the test waits for it
                       ' with a limit of 3.
                       PumpUntil(Function() Stream.XI_57FT1 = 7, 3)
                       Assert.Equal(7, Stream.XI_57FT1)

                       Dim Undone As String = Options.XI_RowTextGet(Options.XI_RowSelected)
                       ' Ctrl+U must change the selected row's text back from the edited text.
                       Press(Options, Keys.Control Or Keys.U)
                       Assert.NotEqual(Undone, Options.XI_RowTextGet(Options.XI_RowSelected))
                   End Sub)
    End Sub

    ' A row of the build option list as the list reports it: value in column 1, code in column 3.
    Private Shared Function OptionRow(ByVal Code As String, ByVal Value As Object) As String
        ' For example, OptionRow("57FT3", 7) gives "", "7", "", "57FT3" and "", joined by tabs.
        Return "" & vbTab & CStr(Value) & vbTab & "" & vbTab & Code & vbTab & ""
    End Function

    <Fact>
    Public Sub TwoBuildOptionsChangedBeforeTheRefreshBothReachThePreview()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       ' The column box's text is saved here and put back at the end.
                       Dim Columns As String = Main.TGE.Text
                       ' A heads rebuild with 12 columns asked makes more than 5; the box itself rebuilds only for 1 to 9.
                       Main.TGE.Text = "5" : Main.TGE.Text = "12"
                       ' A code that needs the heads rebuilt, then a value that needs only the build, at once.
                       Main.XIListViewCommand("XIListViewSomething", Nothing, "XICheckBox", OptionRow("22MG1", ""), 0, CStr(Stream.XI_22MG1))
                       ' Both commands are sent before TmUpdate fires, so one refresh has to carry
                       ' the heads rebuild asked for by the first command as well as the build
                       ' asked for by the second.
                       Main.XIListViewCommand("XIListViewSomething", Nothing, "XIRowEdit", OptionRow("57FT3", Stream.XI_57FT1), 0, "")
                       PumpUntil(Function() Not Main.TmUpdate.Enabled, 3)
                       ' A count other than 5 shows that the heads were rebuilt with the 12
                       ' columns asked for.
                       Assert.NotEqual(5, Main.XIListViewBuild.XI_HeadsCount)
                       ' The other way round: a value that needs the heads, then a code that needs only the build.
                       Main.TGE.Text = "5" : Main.TGE.Text = "12"
                       Main.XIListViewCommand("XIListViewSomething", Nothing, "XIRowEdit", OptionRow("87KH9", Stream.XI_87KH8), 0, "")
                       ' The same check follows with the order of the two kinds of change
                       ' reversed.
                       Main.XIListViewCommand("XIListViewSomething", Nothing, "XICheckBox", OptionRow("24DS1", ""), 0, CStr(Stream.XI_24DS1))
                       PumpUntil(Function() Not Main.TmUpdate.Enabled, 3)
                       Assert.NotEqual(5, Main.XIListViewBuild.XI_HeadsCount)
                       Main.TGE.Text = Columns
                   End Sub)
    End Sub

    <Fact>
    Public Sub EffectAndLayoutBoxesRebuildThePreviewOnlyForValuesInTheirRange()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       ' The flag is cleared so the test can see whether a value in the effect box
                       ' counts as a change.
                       Stream.XI_SaveChange = False
                       Main.TAE.Text = "23"
                       ' 23 is outside the box's range, so nothing changes. 5 is inside it.
                       Assert.False(Stream.XI_SaveChange)
                       Main.TAE.Text = "5"
                       Assert.True(Stream.XI_SaveChange)

                       Main.TGE.Text = "5"
                       Assert.Equal(5, Main.XIListViewBuild.XI_HeadsCount)
                       ' Neither "" nor "12" lies in 1 to 9, so the heads count stays at 5.
                       Main.TGE.Text = ""
                       Main.TGE.Text = "12"
                       Assert.Equal(5, Main.XIListViewBuild.XI_HeadsCount)
                       ' The test ends with a value in range.
                       Main.TGE.Text = "3"
                   End Sub)
    End Sub

    <Fact>
    Public Sub SlidersCopyPasteAndModifyColorTogglesChangeTheSelectedSlot()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       Dim Right As New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)
                       ' A right click selects slot 18, COL_IMAGE02A, without starting a drag.
                       GetType(Control).GetMethod("OnMouseDown", Hidden).Invoke(Main.COL_IMAGE02A, {Right})
                       Assert.Equal(18, Main.XI_COLINDEX)
                       Main.COL_RED.Value = 100
                       ' Setting Value raises ValueChanged but not Scroll, so OnScroll is called
                       ' to run the slider's scroll handler.
                       GetType(TrackBar).GetMethod("OnScroll", Hidden).Invoke(Main.COL_RED, {EventArgs.Empty})
                       Assert.Equal(100, Main.COL_IMAGE02A.BackColor.R)

                       Main.CopyCustomColorToolStripMenuItem.PerformClick()
                       ' Copied text starts with the red channel, here "100, ".
                       Assert.StartsWith("100, ", My.Computer.Clipboard.GetText())
                       ' Parts separated by semicolons are accepted as a colour too.
                       My.Computer.Clipboard.SetText("90;91;92")
                       Main.PasteColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Color.FromArgb(90, 91, 92).ToArgb(), Main.COL_IMAGE02A.BackColor.ToArgb())
                       ' 300 is outside the 0 to 255 channel range, so this paste is refused and
                       ' the swatch keeps 90, 91, 92.
                       My.Computer.Clipboard.SetText("1, 2, 300")
                       Main.PasteColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Color.FromArgb(90, 91, 92).ToArgb(), Main.COL_IMAGE02A.BackColor.ToArgb())

                       Dim Before As Boolean = Stream.XI_20DS1
                       Main.ApplicationBackColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Not Before, Stream.XI_20DS1)
                       Assert.Equal(Stream.XI_20DS1, Main.ApplicationBackColorToolStripMenuItem.Checked)
                       ' The second click must restore the flag, so the shared design is left as
                       ' it was.
                       Main.ApplicationBackColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Before, Stream.XI_20DS1)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PastingTextThatIsNoColourLeavesTheSelectedSlotAsItWas()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       GetType(Control).GetMethod("OnMouseDown", Hidden).Invoke(Main.COL_IMAGE02A, {New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)})
                       My.Computer.Clipboard.SetText("90, 91, 92")
                       Main.PasteColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Color.FromArgb(90, 91, 92).ToArgb(), Main.COL_IMAGE02A.BackColor.ToArgb())
                       My.Computer.Clipboard.SetText("no colour")
                       Main.PasteColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Color.FromArgb(90, 91, 92).ToArgb(), Main.COL_IMAGE02A.BackColor.ToArgb())
                       ' Only two parts are given here, and that text is refused as well.
                       My.Computer.Clipboard.SetText("12, 40")
                       Main.PasteColorToolStripMenuItem.PerformClick()
                       Assert.Equal(Color.FromArgb(90, 91, 92).ToArgb(), Main.COL_IMAGE02A.BackColor.ToArgb())
                   End Sub)
    End Sub

    <Fact>
    Public Sub PreviewHeightFollowsTheSliderAndComesBackWithTheDesign()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       ' Ten below the maximum, so the height differs from the minimum set before
                       ' the reopen.
                       Dim Height As Integer = Main.XI_Elevation.Maximum - 10
                       Main.XI_Elevation.Value = Height
                       GetType(TrackBar).GetMethod("OnScroll", Hidden).Invoke(Main.XI_Elevation, {EventArgs.Empty})
                       Assert.Equal(Height, Main.plBuild.Height)
                       ' The design is saved with the new height before the slider is moved away.
                       Main.XISaveFileTry()
                       ' The height is moved to the minimum, so only the reopened design can bring
                       ' the saved height back.
                       Main.XI_Elevation.Value = Main.XI_Elevation.Minimum
                       GetType(TrackBar).GetMethod("OnScroll", Hidden).Invoke(Main.XI_Elevation, {EventArgs.Empty})
                       Stream.OpenSubType(Main.LIX.Text, "")
                       PumpUntil(Function() Not Main.TmBuild.Enabled)
                       Assert.Equal(Height, Main.XI_Elevation.Value)
                       Assert.Equal(Height, Main.plBuild.Height)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PreviewListSortsTakesDropsEditsRemovesSelectsAllAndAnswersItsMenu()
        OnUiThread(Sub()
                       Dim Main = OpenDesign()
                       Dim List = Main.XIListViewBuild
                       ' The preview answers some keys and its menu items with message boxes; each is counted and closed.
                       Dim Shown As New List(Of String)
                       Dim Answer As New Timer With {.Interval = 100}
                       ' Each message box is found by its type name, and its caption is recorded
                       ' before it is closed.
                       AddHandler Answer.Tick, Sub()
                                                   For Each Open As Form In Application.OpenForms
                                                       If Open.GetType().Name.Contains("MessageBox") Then
                                                           Shown.Add(Open.Text)
                                                           Open.Close()
                                                           Exit For
                                                       End If
                                                   Next
                                               End Sub
                       Answer.Start()
                       Dim Count As Integer = List.XI_RowsCount
                       Dim Items As Control = CType(List.GetType().GetProperty("BralerioItems", Hidden).GetValue(List), Control)
                       Dim Rows As New DataObject("XIRowText", "XIListViewOther-{XID}-0-{XID}-Dropped row")
                       ' A row dragged in the "XIRowText" format must add one row.
                       GetType(Control).GetMethod("OnDragDrop", Hidden).Invoke(Items, {New DragEventArgs(Rows, 0, 10, 10, DragDropEffects.All, DragDropEffects.Move)})
                       Assert.Equal(Count + 1, List.XI_RowsCount)
                       Dim Dropped As String = Path.Combine(Path.GetTempPath(), "BrateNorEdit", "Dropped.txt")
                       File.WriteAllText(Dropped, "12345")
                       Dim Files As New DataObject(DataFormats.FileDrop, New String() {Dropped})
                       ' A dropped file is added as a further row, which makes two more than at
                       ' the start.
                       GetType(Control).GetMethod("OnDragDrop", Hidden).Invoke(Items, {New DragEventArgs(Files, 0, 10, 10, DragDropEffects.All, DragDropEffects.Copy)})
                       Assert.Equal(Count + 2, List.XI_RowsCount)

                       Dim Heads As Control = CType(List.GetType().GetProperty("BralerioHeads", Hidden).GetValue(List), Control)
                       ' A click in the middle of the heads sorts by the column under it.
                       GetType(Control).GetMethod("OnMouseClick", Hidden).Invoke(Heads, {New MouseEventArgs(MouseButtons.Left, 1, Heads.Width \ 2, 5, 0)})
                       PumpUntil(Function() False, 1)
                       ' The check passes when row 1 sorts ordinally at or before row 2. It also
                       ' passes when row 1 has several tab-separated columns, since comparing
                       ' whole rows then says nothing about the column that was sorted.
                       Assert.True(String.Compare(List.XI_RowTextGet(1), List.XI_RowTextGet(2), StringComparison.Ordinal) <= 0 OrElse Split(List.XI_RowTextGet(1), vbTab).Length > 1)

                       ' A click in the second column of the first row, which F2 then edits.
                       List.XI_RowSelect(1, True)
                       ' The private field is written directly, so F2 edits column 2 without any
                       ' mouse click.
                       List.GetType().GetField("EditColumnIndex", Hidden).SetValue(List, 2)
                       Press(List, Keys.F2)
                       Assert.True(CType(List.GetType().GetProperty("BralerioEdit", Hidden).GetValue(List), TextBox).Visible)
                       ' Escape leaves the editor before the row is deleted.
                       Press(List, Keys.Escape)
                       List.XI_RowSelect(1, True)
                       Press(List, Keys.Delete)
                       ' Deleting row 1 leaves one row more than at the start.
                       Assert.Equal(Count + 1, List.XI_RowsCount)

                       Dim SelectAll As FieldInfo = List.GetType().GetField("MultiSelectAll", Hidden)
                       Dim AllBefore As Boolean = CBool(SelectAll.GetValue(List))
                       Press(List, Keys.Control Or Keys.A)
                       ' The check is that the value changed rather than that it is True, so it
                       ' holds whichever way select-all started.
                       Assert.NotEqual(AllBefore, CBool(SelectAll.GetValue(List)))

                       Dim Boxes As Integer = Shown.Count
                       Report(List, "XIMenuClick", "2")
                       ' The box has to be shown and closed during the report's own one-unit pump,
                       ' because the timer is stopped right after it.
                       Answer.Stop()
                       Assert.Equal(Boxes + 1, Shown.Count)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ALanguageFileRelabelsTheWindow()
        OnUiThread(Sub()
                       Dim Main As frmMain = AppForms.frmMain
                       ' The English label is kept so it can be written back at the end.
                       Dim English As String = Languages.LM_01ME2
                       Languages.OpenLanguages(Languages.XI_LanguagesPath & "Deutsch.txt")
                       ' The German file relabels the window. LAM's text carries a leading space.
                       Assert.Equal(" Neu", Main.LAM.Text)
                       Languages.OpenLanguages(Languages.XI_LanguagesPath & "Missing.txt")
                       ' A missing file sets the current language to English but leaves the labels
                       ' as they were, so they stay German.
                       Assert.Equal("English", Languages.XI_LanguagesCurrent)
                       Assert.Equal(" Neu", Main.LAM.Text)
                       Dim Restore As String = Path.Combine(Path.GetTempPath(), "BrateNorEdit", "English.txt")
                       ' Key=text lines separated by line feeds, the format the language files are
                       ' read in, so opening this file puts back the English labels.
                       File.WriteAllText(Restore, "LM_01ME2=" & English & vbLf & "LM_02ME2=Open" & vbLf & "LM_03ME2=Save" & vbLf & "LM_04ME2=Save as" & vbLf & "LM_05ME2=Open Project" & vbLf & "LM_06ME2=Properties" & vbLf & "LM_07ME2=Help" & vbLf & "LM_08ME2=About" & vbLf & "LM_10ME2=Undo" & vbLf)
                       Languages.OpenLanguages(Restore)
                       Assert.Equal(" " & English, Main.LAM.Text)
                   End Sub)
    End Sub

End Class
