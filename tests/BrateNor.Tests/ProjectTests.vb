Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' The jobs that hand over to other programs: Open Project, View Project file, View Control file
''' and the build keys after them, Properties, Help, About and XI Communicate, reached as the form
''' joins them (labels, the shortcut keys of its hidden menu, the tray menu).
''' </summary>
Public Class ProjectTests

    ''' <summary>
    ''' Every file these tests create goes into this one temp folder.
    ''' </summary>
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "BrateNorProjects")

    ' With no window manager, X gives the input focus (the window in front) only when asked.
    <DllImport("libX11")> Private Shared Function XOpenDisplay(ByVal Name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Shared Function XSetInputFocus(ByVal Display As IntPtr, ByVal Window As IntPtr, ByVal RevertTo As Integer, ByVal Time As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Shared Function XCloseDisplay(ByVal Display As IntPtr) As Integer
    End Function

    ' A shortcut key as the form's key handling gets it.
    Private Shared Sub Press(ByVal Key As Keys)
        ' Same message as the other test classes build; CInt turns Keys into the IntPtr's integer.
        Dim Args() As Object = {Message.Create(AppForms.frmMain.Handle, &H100, New IntPtr(CInt(Key)), IntPtr.Zero), Key}
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppForms.frmMain, Args)
    End Sub

    ' Runs Answer on each tick while Job runs, so a modal dialog the job opens is answered.
    Private Shared Sub WithAnswer(ByVal Answer As Action, ByVal Job As Action)
        ' Tm ticks from whatever loop pumps during Job, a modal dialog's included, every 100 ms
        ' until Job returns, so Answer must do nothing when nothing is waiting.
        Dim Tm As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Tm.Tick, Sub() Answer()
        Tm.Start()
        Job()
        ' Disposing stops the timer so Answer cannot fire during a later test.
        Tm.Dispose()
    End Sub

    ''' <summary>
    ''' Creates Folder if needed, writes an empty file (replacing one of the same name) and returns
    ''' its full path.
    ''' </summary>
    Private Shared Function NewFile(ByVal Name As String) As String
        Directory.CreateDirectory(Folder)
        Dim FileName As String = Path.Combine(Folder, Name)
        File.WriteAllText(FileName, "")
        Return FileName
    End Function

    ''' <summary>
    ''' Depth-first search through the control tree that returns the first match in child order, or
    ''' Nothing; Parent itself is never tested.
    ''' </summary>
    Private Shared Function Find(ByVal Parent As Control, ByVal Match As Func(Of Control, Boolean)) As Control
        For Each Child As Control In Parent.Controls
            If Match(Child) Then Return Child
            Dim Inner As Control = Find(Child, Match)
            If Inner IsNot Nothing Then Return Inner
        Next
        Return Nothing
    End Function

    Private Shared Function Command() As String
        ' XtremeCommand is a private frmMain field holding the keys text that TmXtreme sends, read
        ' through reflection.
        Return GetType(BrateNor.frmMain).GetField("XtremeCommand", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(AppForms.frmMain)
    End Function

    <Fact>
    Public Sub OpenProjectAsksToSaveThenKeepsTheChosenProject()
        OnUiThread(Sub()
                       Dim Project As String = NewFile("Open.vbproj")
                       ' With XI_SaveChange set, opening a project asks first; the No answer is
                       ' counted in Ask.XI_NOMSG, and the flag is cleared at the end.
                       BrateNor.Stream.XI_SaveChange = True
                       WithAnswer(Sub()
                                      ' The save question is answered No only once Ask has fully
                                      ' faded in and is still unanswered.
                                      If AskWaiting() Then GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppForms.Ask.NOMSG, {EventArgs.Empty})
                                      ' The file dialog: its name box and its Open button.
                                      For Each Dialog As Form In Application.OpenForms
                                          ' The file dialog is recognised by a drop-down ComboBox
                                          ' name box and a button reading Open once the "&"
                                          ' mnemonic is removed; the path is typed, Open is
                                          ' clicked, and Exit For stops after the first dialog
                                          ' that has both.
                                          Dim Name As Control = Find(Dialog, Function(c) c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
                                          Dim OpenButton As Control = Find(Dialog, Function(c) TypeOf c Is Button AndAlso c.Text.Replace("&", "") = "Open")
                                          If Name IsNot Nothing AndAlso OpenButton IsNot Nothing Then Name.Text = Project : CType(OpenButton, Button).PerformClick() : Exit For
                                      Next
                                  End Sub,
                                  Sub() GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppForms.frmMain.LEM, {EventArgs.Empty}))
                       Assert.Equal(1, AppForms.Ask.XI_NOMSG)
                       Assert.Equal(Project, BrateNor.Stream.GetProjectFile)
                       ' Open Project is expected to leave XtremeIndex at 1; F12 and F8 below
                       ' expect 2 and 3.
                       Assert.Equal(1, AppForms.frmMain.XtremeIndex)
                       BrateNor.Stream.XI_SaveChange = False
                   End Sub)
    End Sub

    <Fact>
    Public Sub ViewProjectFileAsksForF5AndTmXtremeSendsItOnce()
        OnUiThread(Sub()
                       ' A fresh empty project file is assigned so F12 has a project to view.
                       BrateNor.Stream.GetProjectFile = NewFile("View.vbproj")
                       AppForms.Options.CH_AutoOpenBuild.Checked = True
                       ' With CH_AutoOpenBuild ticked, F12 is expected to set XtremeIndex to 2 and
                       ' queue "{F5}".
                       Press(Keys.F12)
                       Assert.Equal(2, AppForms.frmMain.XtremeIndex)
                       Assert.Equal("{F5}", Command())
                       ' A window in front takes the keys (Mono 6.8 delivers SendKeys' {F5} as
                       ' another key, so they are counted); the timer starts as ShellandWait
                       ' starts it, sooner.
                       Dim Front As New Form With {.ShowInTaskbar = False}
                       Dim Box As New TextBox
                       Dim Sent As Integer = 0
                       AddHandler Box.KeyDown, Sub(s, e) Sent += 1
                       Front.Controls.Add(Box)
                       Front.Show()
                       ' The condition is never true, so this just pumps messages for one second
                       ' to get Front on screen.
                       PumpUntil(Function() False, 1)
                       Box.Focus()
                       ' Focus is given to Front directly through X after Box.Focus, so the keys
                       ' TmXtreme sends land in Box.
                       Dim Display As IntPtr = XOpenDisplay(IntPtr.Zero)
                       XSetInputFocus(Display, Front.Handle, 2, IntPtr.Zero)
                       XCloseDisplay(Display)
                       AppForms.frmMain.TmXtreme.Interval = 50
                       AppForms.frmMain.TmXtreme.Enabled = True
                       ' One second of pumping gives the 50 ms timer many chances to tick; exactly
                       ' one key-down and a timer that has turned itself off show the command is
                       ' sent once.
                       PumpUntil(Function() False, 1)
                       Front.Close()
                       Assert.Equal(1, Sent)
                       Assert.False(AppForms.frmMain.TmXtreme.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ViewControlFileAsksForCtrlF5WhenBothSourceBoxesAreTicked()
        OnUiThread(Sub()
                       BrateNor.Stream.GetProjectFile = NewFile("Control.vbproj")
                       AppForms.frmMain.LIX.Text = NewFile("Control.vb")
                       ' With both source boxes ticked, F8 is expected to queue "^{F5}", which is
                       ' Ctrl+F5 in SendKeys notation.
                       AppForms.Options.CH_AutoBuildProject.Checked = True
                       AppForms.Options.CH_AutoBuildFile.Checked = True
                       Press(Keys.F8)
                       ' TmXtreme is turned off straight after F8 so the queued keys are not sent
                       ' during this or a later test.
                       AppForms.frmMain.TmXtreme.Enabled = False
                       Assert.Equal(3, AppForms.frmMain.XtremeIndex)
                       Assert.Equal("^{F5}", Command())
                   End Sub)
    End Sub

    <Fact>
    Public Sub PropertiesFromF10AndTheTrayKeepAChangedBox()
        OnUiThread(Sub()
                       ' The path is plain concatenation, so XI_OptionsPath is expected to end
                       ' with a separator.
                       Dim Settings As String = BrateNor.Stream.XI_OptionsPath & "Settings.txt"
                       Dim Was As Boolean = BrateNor.Stream.XI_60OP3
                       ' Shown starts as the opposite of Was, so the first check passes only if
                       ' Toggle ran and read the box.
                       Dim Shown As Boolean = Not Was
                       ' Each opening turns "generate source code on open file" over and closes.
                       Dim Toggle As Action = Sub()
                                                  If AppForms.Options.Visible Then
                                                      Shown = AppForms.Options.CH_AutoBuildFile.Checked
                                                      AppForms.Options.CH_AutoBuildFile.Checked = Not Shown
                                                      AppForms.Options.Close()
                                                  End If
                                              End Sub
                       BrateNor.Stream.XI_ReleaseBuild = True
                       ' F10 opens Options modally; Toggle, run from its loop, flips
                       ' CH_AutoBuildFile and closes it, so afterwards the box had shown Was and
                       ' the field holds Not Was.
                       WithAnswer(Toggle, Sub() Press(Keys.F10))
                       Assert.Equal(Was, Shown)
                       Assert.Equal(Not Was, BrateNor.Stream.XI_60OP3)
                       ' As at the next start, the field comes back from Settings.txt.
                       BrateNor.Stream.XI_60OP3 = Was
                       ' Reloading from the file after the field is reset to Was gives back Not
                       ' Was only if closing Options wrote the change to Settings.txt.
                       BrateNor.Stream.LoadOptions(Settings)
                       Assert.Equal(Not Was, BrateNor.Stream.XI_60OP3)

                       WithAnswer(Toggle, Sub() AppForms.frmMain.PropertiesToolStripMenuItem.PerformClick())
                       Assert.Equal(Not Was, Shown)
                       Assert.Equal(Was, BrateNor.Stream.XI_60OP3)
                       ' A Boolean joined with & becomes "True" or "False", so when Was is False
                       ' the file must contain "60OP3=False".
                       Assert.Contains("60OP3=" & Was, File.ReadAllText(Settings))
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpFindsTheShippedHelpPdfBesideTheProgram()
        OnUiThread(Sub()
                       ' Only the shipped file is checked after F1: it must sit beside the program
                       ' and start with the PDF header.
                       Press(Keys.F1)
                       Dim Help As String = Path.Combine(Application.StartupPath, "Help.pdf")
                       Assert.StartsWith("%PDF-", File.ReadAllText(Help))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensFromF4()
        OnUiThread(Sub()
                       ' Before holds the current default About; seeing a different instance
                       ' during F4 shows that the key made a new one.
                       Dim Before As Form = AppForms.About
                       Dim Shown As Boolean = False
                       BrateNor.Stream.XI_ReleaseBuild = True
                       ' Only a dialog's loop lets the timer tick during the key: About made anew.
                       WithAnswer(Sub()
                                      If AppForms.About IsNot Before Then Shown = True
                                      ' Closing About on each tick ends its modal loop so that
                                      ' Press can return.
                                      If AppForms.About.Visible Then AppForms.About.Close()
                                  End Sub,
                                  Sub() Press(Keys.F4))
                       Assert.True(Shown)
                   End Sub)
    End Sub

    <Fact>
    Public Sub XICommunicateOpensItsFileInNotepad()
        OnUiThread(Sub()
                       Dim Log As String = NewFile("Notepad.log")
                       ' The notepad program that F11 starts is expected to write one line into
                       ' the file this variable names; the variable is cleared once the line
                       ' arrives.
                       Environment.SetEnvironmentVariable("NOTEPAD_STANDIN_LOG", Log)
                       Press(Keys.F11)
                       ' The program writes from its own process and may do so after the key
                       ' returns, so the wait lasts up to ten seconds.
                       PumpUntil(Function() File.ReadAllText(Log) <> "", 10)
                       Environment.SetEnvironmentVariable("NOTEPAD_STANDIN_LOG", Nothing)
                       ' The expected path is built with a backslash whatever the platform, with
                       ' the program's folder in front.
                       Assert.Equal("notepad stand-in: open " & Application.StartupPath & "\Settings\Communicate.txt", File.ReadAllText(Log).Trim())
                   End Sub)
    End Sub

End Class
