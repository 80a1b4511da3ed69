Imports System.IO
Imports System.Reflection

''' <summary>
''' The file jobs, each reached as the user reaches it: its header label, its shortcut key on the
''' hidden main menu and its tray item. The Save Project question and the file dialogs a job opens
''' are answered by a timer, as the user answers them. The jobs pump messages while a question or a
''' dialog is open; the tests run one at a time (Program.vb).
''' </summary>
Public Class FileTests

    ''' <summary>
    ''' One shared folder under the temp path, created when the class is first used. CreateDirectory
    ''' leaves an existing folder as it is, so files from earlier runs remain, and tests delete what
    ''' must be absent.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "BrateNorFiles")).FullName
    ''' <summary>
    ''' Asked counts the Save Project questions answered by Answered's timer. Tests reset it to 0
    ''' and compare it after their jobs, which holds only while tests run one at a time.
    ''' </summary>
    Private Shared Asked As Integer

    ' A label's click, a shortcut key as the form gets it, or a menu item's click.
    Private Shared Sub Use(ByVal Way As Object)
        ' Select Case True takes the first Case that holds: a Label is clicked, a boxed Keys value
        ' goes in as a shortcut key, and anything else is clicked late-bound.
        Select Case True
            Case TypeOf Way Is Label
                ' OnClick is looked up on Control itself. MethodInfo.Invoke calls a virtual method
                ' virtually, so an override in the label's own class still runs.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Way, {EventArgs.Empty})
            Case TypeOf Way Is Keys
                ' &H100 is the Win32 key-down message. Its wParam keeps only the key code, while
                ' keyData keeps the modifiers too. For Control Or N, wParam is the N key alone and
                ' keyData still holds Control.
                Dim Msg As Message = Message.Create(AppForms.frmMain.Handle, &H100, New IntPtr(CInt(Way And Keys.KeyCode)), IntPtr.Zero)
                ' ProcessCmdKey is where a form handles its shortcut keys, menu shortcuts among
                ' them. Invoking it on frmMain runs the form's own override, if it has one.
                GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppForms.frmMain, {Msg, Way})
            Case Else
                ' The call is late-bound, so Way here is a menu item or anything else with
                ' PerformClick. A type without it throws MissingMemberException at run time.
                Way.PerformClick()
        End Select
    End Sub

    ' Answers every Save Project question with the named button (YESMSG, NOMSG or CANMSG) and
    ' every file dialog with the next of the given files, then runs the job.
    Private Shared Sub Answered(ByVal Choice As String, ByVal Job As Action, ParamArray Files() As String)
        ' A Windows Forms timer ticks through the UI thread's message loop. Its handler therefore
        ' runs only while the job pumps messages inside its question or dialog, and so the answers
        ' reach a job that is waiting on them.
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100}
        ' NextFile is captured by the tick handler, so the files are handed out in order, one to
        ' each dialog answered. Once all are used, later dialogs are not filled.
        Dim NextFile As Integer = 0
        AddHandler Answer.Tick, Sub()
                                    ' Find searches nested controls by name. Its (0) throws if the
                                    ' Ask form has no control named Choice.
                                    If AskWaiting() Then
                                        Asked += 1
                                        Use(AppForms.Ask.Controls.Find(Choice, True)(0))
                                    End If
                                    ' OpenForms is copied first, because clicking Open or Save
                                    ' closes the dialog and would change the collection while the
                                    ' loop walks it.
                                    For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        ' A file dialog is recognised by its shape: an editable
                                        ' DropDown combo box for the name, and a button captioned
                                        ' Open or Save, found at any depth through All. Forms
                                        ' lacking either are skipped.
                                        Dim Name = All(Dialog).OfType(Of ComboBox).FirstOrDefault(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown)
                                        Dim Ok = All(Dialog).OfType(Of Button).FirstOrDefault(Function(B) B.Text = "Open" OrElse B.Text = "Save")
                                        If Name IsNot Nothing AndAlso Ok IsNot Nothing AndAlso NextFile < Files.Length Then
                                            Name.Text = Files(NextFile) : NextFile += 1
                                            Ok.PerformClick()
                                        End If
                                    Next
                                End Sub
        Answer.Start()
        ' Job starts after the timer, so the timer is already live once Job blocks.
        Job()
        ' After Job returns, messages keep pumping until the Ask form is hidden, so a question
        ' still open is answered before the timer goes.
        PumpUntil(Function() Not AppForms.Ask.Visible, 5)
        Answer.Dispose()
    End Sub

    ' Runs the job and gives the text of each message box it showed, each closed as the user closes it.
    Private Shared Function Messages(ByVal Job As Action) As List(Of String)
        Dim Said As New List(Of String)
        Dim Answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Answer.Tick, Sub()
                                    For Each Open As Form In Application.OpenForms
                                        If Open.GetType().Name.Contains("MessageBox") Then
                                            ' The box's text comes from its form's private
                                            ' msgbox_text field. The form type is matched only by
                                            ' a name containing MessageBox.
                                            Said.Add(CStr(Open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Open)))
                                            ' One box is closed per tick. Exit For follows Close
                                            ' because closing changes OpenForms, and this loop
                                            ' walks it directly.
                                            Open.Close() : Exit For
                                        End If
                                    Next
                                End Sub
        Answer.Start()
        Job()
        ' Nothing is pumped after Job, so only boxes that open while Job runs are recorded and
        ' closed.
        Answer.Dispose()
        Return Said
    End Function

    Private Shared Function All(ByVal Parent As Control) As IEnumerable(Of Control)
        ' Depth-first and lazy: each child is yielded before its own descendants, so controls
        ' nested in a dialog's panels are found too.
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(All(C)))
    End Function

    <Fact>
    Public Sub NewAsksFirstThenStartsFromTheDefaultTemplate()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' The expected style comes from the default template's line that starts
                           ' with 57AS8=. Substring(6) drops those six characters, so
                           ' 57AS8=CubeLine gives CubeLine.
                           Dim DefaultStyle = File.ReadAllLines(BrateNor.Stream.XI_TemplatesPath & "Default.xi").First(Function(L) L.StartsWith("57AS8=")).Substring(6)
                           Asked = 0
                           For Each Way In New Object() {.LAM, Keys.Control Or Keys.N, .NewToolStripMenuItem2}
                               ' Each round starts from a changed, unsaved design, so every way
                               ' must ask. No throws the change away and loads Default.xi.
                               BrateNor.Stream.XI_57AS8 = "Changed" : BrateNor.Stream.XI_SaveChange = True
                               Answered("NOMSG", Sub() Use(Way))
                               Assert.Equal(DefaultStyle, BrateNor.Stream.XI_57AS8)
                               Assert.False(BrateNor.Stream.XI_SaveChange)
                               Assert.EndsWith("Default.xi", .LIX.Text)
                           Next
                           ' Three ways, one question each.
                           Assert.Equal(3, Asked)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenAsksFirstThenReadsAControlSourceATemplateAndADirectTemplate()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim Styles = {"CubeLine", "CubeStone", "GridCast"}
                           Dim Files = {Path.Combine(Folder, "OpenTest.vb"), Path.Combine(Folder, "OpenTest.xi"), Path.Combine(Folder, "OpenTest.xc")}
                           ' Three files are written first, one of each kind, each with a
                           ' different style, so XI_57AS8 shows which file was read. This one is a
                           ' control source, saved through XISaveFileTry to the path in LIX.
                           BrateNor.Stream.XI_57AS8 = Styles(0) : .LIX.Text = Files(0) : .XISaveFileTry()
                           ' SaveAsTemplates with Templates writes the .xi file, and with Direct
                           ' the .xc file.
                           BrateNor.Stream.XI_57AS8 = Styles(1) : BrateNor.Stream.SaveAsTemplates(Files(1), "Templates")
                           BrateNor.Stream.XI_57AS8 = Styles(2) : BrateNor.Stream.SaveAsTemplates(Files(2), "Direct")
                           ' Cancel leaves before the open dialog.
                           Asked = 0 : BrateNor.Stream.XI_57AS8 = "Changed" : BrateNor.Stream.XI_SaveChange = True
                           Answered("CANMSG", Sub() Use(.LBM))
                           Assert.Equal(1, Asked)
                           Assert.Equal("Changed", BrateNor.Stream.XI_57AS8)
                           ' So does Yes with a save that fails (its folder is missing).
                           .LIX.Text = Path.Combine(Folder, "NoFolder", "Lost.vb")
                           ' Files(0) is offered to any dialog. XI_57AS8 staying Changed shows
                           ' that the job stopped before reading it.
                           Answered("YESMSG", Sub() Use(.LBM), Files(0))
                           Assert.Equal("Changed", BrateNor.Stream.XI_57AS8)
                           ' The failed save left the change pending, so it is cleared here.
                           BrateNor.Stream.XI_SaveChange = False
                           Dim Ways = New Object() {.LBM, Keys.Control Or Keys.O, .OpenToolStripMenuItem1}
                           ' A control source file opens only once the design before it is built (XI_ReleaseBuild).
                           For I = 0 To 2
                               ' Each round resets the style, so the assertion proves this file
                               ' was read. The label opens the .vb file, Ctrl+O the .xi and the
                               ' menu item the .xc.
                               BrateNor.Stream.XI_57AS8 = "Changed"
                               PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                               Answered("NOMSG", Sub() Use(Ways(I)), Files(I))
                               Assert.Equal(Styles(I), BrateNor.Stream.XI_57AS8)
                           Next
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfAFileThatIsNoDirectTemplateSaysSoAndKeepsTheDesign()
        OnUiThread(Sub()
                       Dim Bogus = Path.Combine(Folder, "bogus.xc")
                       File.WriteAllText(Bogus, "bogus!")
                       BrateNor.Stream.XI_57AS8 = "Kept" : BrateNor.Stream.XI_SaveChange = False
                       ' Messages wraps Answered, so one timer records and closes message boxes
                       ' while the other answers the question and the open dialog. Exactly one box
                       ' with this text is expected.
                       Assert.Equal({"Err: Can't open Direct XIBuild file..."}, Messages(Sub() Answered("NOMSG", Sub() Use(AppForms.frmMain.LBM), Bogus)))
                       Assert.Equal("Kept", BrateNor.Stream.XI_57AS8)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheControlSourceThatOpensAgainWithItsHeadsAndColours()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim FileName = Path.Combine(Folder, "SaveJobs.vb")
                           Dim Ways = New Object() {.LCM, Keys.Control Or Keys.S, .SaveToolStripMenuItem1}
                           For I = 0 To 2
                               ' Deleting first lets File.Exists prove that this round wrote the
                               ' file.
                               File.Delete(FileName)
                               ' The head text and pen colour are set before the save and reset
                               ' after it. The reopened file must bring them back, the head text
                               ' into XI_84HA5.
                               AppForms.Heads.TDHT.Text = "Head " & I
                               BrateNor.Stream.XI_01COL4 = New Pen(Color.FromArgb(40, 50, 60))
                               .LIX.Text = FileName : BrateNor.Stream.XI_SaveChange = True
                               Use(Ways(I))
                               Assert.True(File.Exists(FileName))
                               Assert.False(BrateNor.Stream.XI_SaveChange)
                               BrateNor.Stream.XI_84HA5 = "" : BrateNor.Stream.XI_01COL4 = New Pen(Color.Black)
                               PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                               .XIOpenFile(FileName)
                               Assert.Equal("Head " & I, BrateNor.Stream.XI_84HA5)
                               ' Colours are compared by ARGB, so only their channels count.
                               Assert.Equal(Color.FromArgb(40, 50, 60).ToArgb(), BrateNor.Stream.XI_01COL4.Color.ToArgb())
                           Next
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveIntoAMissingFolderLeavesTheChangeUnsaved()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim Missing = Path.Combine(Folder, "Missing")
                           If Directory.Exists(Missing) Then Directory.Delete(Missing, True)
                           ' Both template kinds, saved through XISaveAsFile into the missing
                           ' folder, must leave the change pending.
                           For Each Name In {"Lost.xi", "Lost.xc"}
                               BrateNor.Stream.XI_SaveChange = True
                               .XISaveAsFile(Path.Combine(Missing, Name))
                               Assert.True(BrateNor.Stream.XI_SaveChange, Name)
                           Next
                           BrateNor.Stream.XI_SaveChange = True
                           .LIX.Text = Path.Combine(Missing, "Lost.vb") : .XISaveFileTry()
                           Assert.True(BrateNor.Stream.XI_SaveChange)
                           ' The failed control source save must not add its path to the recent
                           ' files.
                           Assert.False(BrateNor.Stream.ColRecent.Contains(.LIX.Text))
                           ' Cleared so that later tests find no pending change.
                           BrateNor.Stream.XI_SaveChange = False
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfALockedTemplateKeepsTheDesignAndTheProgramOpensTheNext()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim Files = {Path.Combine(Folder, "Locked.xi"), Path.Combine(Folder, "NextOpen.vb")}
                           BrateNor.Stream.XI_57AS8 = "CubeStone" : BrateNor.Stream.SaveAsTemplates(Files(0), "Templates")
                           BrateNor.Stream.XI_57AS8 = "CubeLine" : .LIX.Text = Files(1) : .XISaveFileTry()
                           BrateNor.Stream.XI_57AS8 = "Kept"
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                           For Each Locked In Files
                               ' FileShare.None holds the file exclusively while XIOpenFile runs.
                               ' Neither the template nor the control source may change the design
                               ' while it cannot be read.
                               Using Lock As New FileStream(Locked, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                                   .XIOpenFile(Locked)
                               End Using
                               Assert.Equal("Kept", BrateNor.Stream.XI_57AS8)
                           Next
                           ' Once Using has released the lock, the same control source opens.
                           .XIOpenFile(Files(1))
                           Assert.Equal("CubeLine", BrateNor.Stream.XI_57AS8)
                           ' A line with no value leaves its setting as it was, not at the value of the line before.
                           File.WriteAllLines(Files(1), File.ReadAllLines(Files(1)).Select(Function(L) If(L.Contains("XI_57AS8 "), "    Public XI_57AS8 As String", L)))
                           BrateNor.Stream.XI_57AS8 = "Kept"
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                           .XIOpenFile(Files(1))
                           Assert.Equal("Kept", BrateNor.Stream.XI_57AS8)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveIntoAProjectFolderAddsTheControlToItsProjectFile()
        OnUiThread(Sub()
                       Dim Project = Path.Combine(Folder, "MyApp")
                       If Directory.Exists(Project) Then Directory.Delete(Project, True)
                       Directory.CreateDirectory(Project)
                       ' A fresh project folder holds exactly one minimal project file. Its two
                       ' ItemGroups hold a reference and a Compile item, giving the save existing
                       ' items to add to.
                       File.WriteAllLines(Path.Combine(Project, "MyApp.vbproj"), {"<Project>", "  <ItemGroup>", "    <Reference Include=""System"" />", "  </ItemGroup>", "  <ItemGroup>", "    <Compile Include=""Form1.vb"">", "    </Compile>", "  </ItemGroup>", "</Project>"})
                       ' With all five options checked, the save must add the DrareLor reference
                       ' with its HintPath and Compile items for MyList.vb and its designer file.
                       ' It must also copy the DLL under XIBralerio and copy preview and icon
                       ' files into both the Debug and the Release bin folders.
                       For Each Box In {AppForms.Options.CH_IntegratedActiveX, AppForms.Options.CH_IntegratedControls, AppForms.Options.CH_AlwaysActiveXCopy, AppForms.Options.CH_AlwaysIconCopy, AppForms.Options.CH_AlwaysImageCopy}
                           Box.Checked = True
                       Next
                       AppForms.frmMain.LIX.Text = Path.Combine(Project, "MyList.vb")
                       ' An empty list means no message box opened during the save.
                       Assert.Empty(Messages(AddressOf AppForms.frmMain.XISaveFileTry))
                       Dim Written = File.ReadAllText(Path.Combine(Project, "MyApp.vbproj"))
                       Assert.Contains("<HintPath>.\XIBralerio\DrareLor\DrareLor.dll</HintPath>", Written)
                       Assert.Contains("<Compile Include=""MyList.Designer.vb"">", Written)
                       Assert.Contains("<Compile Include=""MyList.vb"">", Written)
                       Assert.True(File.Exists(Path.Combine(Project, "XIBralerio", "DrareLor", "DrareLor.dll")))
                       For Each Copied In {"Debug/BeldaNix/Preview.png", "Debug/BeldaNix/XIN16x16.ico", "Release/BeldaNix/Preview.png", "Release/BeldaNix/XIQ16x16.ico"}
                           Assert.True(File.Exists(Path.Combine(Project, "bin", Copied)), Copied)
                       Next
                       ' A folder with two project files gets the program's refusal.
                       File.WriteAllText(Path.Combine(Project, "Other.vbproj"), "<Project>")
                       ' With a second project file in the folder, the only box shown carries
                       ' ER_45EE3's text.
                       Assert.Equal({BrateNor.Languages.ER_45EE3}, Messages(AddressOf AppForms.frmMain.XISaveFileTry))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsTemplateIsShownInTheTemplatesListAndOpensFromIt()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' The template is saved into the Templates folder beside the exe, from
                           ' which Ctrl+T's list must show it.
                           Dim FileName = Path.Combine(Application.StartupPath, "Templates", "SaveAsTest.xi")
                           File.Delete(FileName)
                           BrateNor.Stream.XI_57AS8 = "CubeStone"
                           Answered("NOMSG", Sub() Use(.LDM), FileName)
                           ' Ctrl+T must make XIListViewTemplates the first control of plBralerio.
                           Use(Keys.Control Or Keys.T)
                           Assert.Same(.XIListViewTemplates, .plBralerio.Controls(0))
                           ' Rows run from 1 to XI_RowsCount. Single fails if no row, or more than
                           ' one, names the file.
                           Dim Row = Enumerable.Range(1, .XIListViewTemplates.XI_RowsCount).Select(Function(I) CStr(.XIListViewTemplates.XI_RowTextGet(I))).Single(Function(R) R.Contains("SaveAsTest.xi"))
                           BrateNor.Stream.XI_57AS8 = "Changed"
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                           ' XIListViewCommand is called directly with XIDoubleClick and the row,
                           ' as the list raises it.
                           .XIListViewCommand("XIListViewTemplates", Nothing, "XIDoubleClick", Row, 1, "")
                           Assert.Equal("CubeStone", BrateNor.Stream.XI_57AS8)
                           ' The file is deleted and the templates reloaded, so the row is gone
                           ' for later tests.
                           File.Delete(FileName) : .LoadTemplates()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsDirectTemplateWritesAnEncryptedFileTheControlReads()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim Files = {Path.Combine(Folder, "KeyTest.xc"), Path.Combine(Folder, "TrayTest.xc")}
                           Array.ForEach(Files, AddressOf File.Delete)
                           ' XI_14UC0 stays off for both saves and is turned back on after them.
                           BrateNor.Stream.XI_14UC0 = False
                           ' The head icon (XIH16x16.ico beside the exe) goes on the second head.
                           Using Icon = File.Create(Path.Combine(Application.StartupPath, "XIH16x16.ico"))
                               SystemIcons.Application.Save(Icon)
                           End Using
                           ' TKE chooses the head that gets the icon. It is set to 2 and restored
                           ' afterwards, so the second head must name XIH16x16 and the first must
                           ' not.
                           Dim IconHead = .TKE.Text : .TKE.Text = "2"
                           Answered("NOMSG", Sub() Use(Keys.Control Or Keys.Shift Or Keys.S), Files(0))
                           Answered("NOMSG", Sub() Use(.SaveAsToolStripMenuItem1), Files(1))
                           BrateNor.Stream.XI_14UC0 = True : .TKE.Text = IconHead
                           For Each FileName In Files
                               ' The plain-text template marker must not appear in a direct
                               ' template file.
                               Assert.False(File.ReadAllText(FileName).Contains("BrateNor - Templates"))
                               Dim Host As New Form
                               ' A fresh DrareLor hosted on a form loads each file itself. Its
                               ' ColumnColl is then read by reflection, and its first two entries
                               ' are taken as strings.
                               Dim List As New DrareLor.DrareLor
                               Host.Controls.Add(List)
                               List.XI_DirectBuildLoad(FileName)
                               Assert.False(List.XI_PageCyklus)
                               Dim Heads = CType(GetType(DrareLor.DrareLor).GetField("ColumnColl", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(List), Collection)
                               Assert.Equal({False, True}, Heads.Cast(Of String).Take(2).Select(Function(Head) Head.Contains("XIH16x16")))
                               ' Disposing the host form disposes the list with it.
                               Host.Dispose()
                           Next
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub RecentFilesKeyShowsTheListWhoseEntryOpensAndIsDeleted()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Dim FileName = Path.Combine(Folder, "RecentTest.vb")
                           ' The file is saved first, so it enters the recent files.
                           BrateNor.Stream.XI_57AS8 = "CubeLine" : .LIX.Text = FileName : .XISaveFileTry()
                           Use(Keys.Control Or Keys.R)
                           Assert.Same(.XIListViewRecent, .plBralerio.Controls(0))
                           Dim Row = Enumerable.Range(1, .XIListViewRecent.XI_RowsCount).Select(Function(I) CStr(.XIListViewRecent.XI_RowTextGet(I))).Single(Function(R) R.Contains(FileName))
                           BrateNor.Stream.XI_57AS8 = "Changed"
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                           ' Yes to the save question, with a save that fails (its folder is missing), keeps the design.
                           .LIX.Text = Path.Combine(Folder, "NoFolder", "Lost.vb") : BrateNor.Stream.XI_SaveChange = True
                           ' No file is offered: the Yes answer's save fails, and the design must
                           ' stay as it was.
                           Answered("YESMSG", Sub() .XIListViewCommand("XIListViewRecent", Nothing, "XIDoubleClick", Row, 1, ""))
                           Assert.Equal("Changed", BrateNor.Stream.XI_57AS8)
                           BrateNor.Stream.XI_SaveChange = False
                           ' With no change pending, the row opens without a question, so no
                           ' answering timer is needed.
                           .XIListViewCommand("XIListViewRecent", Nothing, "XIDoubleClick", Row, 1, "")
                           Assert.Equal("CubeLine", BrateNor.Stream.XI_57AS8)
                           PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 5)
                           ' The Delete key, with an empty event name, must remove the entry from
                           ' ColRecent.
                           .XIListViewCommand("XIListViewRecent", New PreviewKeyDownEventArgs(Keys.Delete), "", Row, 1, "")
                           Assert.False(BrateNor.Stream.ColRecent.Contains(FileName))
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitWithAnUnsavedChangeAsksFirstAndCancelKeepsTheProgram()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Asked = 0
                           For Each Way In New Object() {Keys.Control Or Keys.Q, .ExitToolStripMenuItem1}
                               BrateNor.Stream.XI_SaveChange = True
                               ' Cancel must stop both Ctrl+Q and the Exit item from closing.
                               Answered("CANMSG", Sub() Use(Way))
                           Next
                           Assert.Equal(2, Asked)
                           Assert.True(.Visible)
                           ' The recent list left undisposed shows that the form was not torn
                           ' down.
                           Assert.False(.XIListViewRecent.IsDisposed)
                           ' The change flag is cleared, so no later exit or job is asked about
                           ' it.
                           BrateNor.Stream.XI_SaveChange = False
                       End With
                   End Sub)
    End Sub

End Class
