Imports System.IO
Imports System.Reflection

''' <summary>
''' The side labels and the hidden main menu show their lists in plBralerio; the search panel
''' finds rows in the lists it names, and its box also takes the hidden preview commands.
''' </summary>
Public Class ListsTests

    Private Shared Sub Click(ByVal Ctl As Control)
        ' Runs the control's Click handlers at once through the protected OnClick, with no mouse
        ' input.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl, {EventArgs.Empty})
    End Sub

    ' The list or panel that plBralerio shows.
    Private Shared Function Shown() As Control
        ' The first child of plBralerio is taken as what it shows, so each view these tests check
        ' is expected at index 0.
        Return AppForms.frmMain.plBralerio.Controls(0)
    End Function

    ' The font and text lists answer only while a design is open and the build panel shows.
    Private Shared Sub OpenDesign()
        ' Returns at once when plBuild is already visible, so the design is saved and opened only
        ' once across the tests that call this.
        If AppForms.frmMain.plBuild.Visible Then Return
        Dim FileName As String = Path.Combine(Path.GetTempPath(), "BrateNorLists", "Lists.vb")
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        ' An empty design is saved to the path placed in LIX and then opened; the wait's result is
        ' ignored, and it ends after ten seconds at most.
        AppForms.frmMain.LIX.Text = FileName
        AppForms.frmMain.XISaveFileTry()
        BrateNor.Stream.OpenSubType(FileName, "")
        PumpUntil(Function() AppForms.frmMain.plBuild.Visible, 10)
    End Sub

    ' The top of the list's row strip, which XI_Scroll moves a row at a time.
    Private Shared Function RowsTop(ByVal List As DrareLor.DrareLor) As Integer
        ' _BralerioItems is a private control inside DrareLor, read through reflection; PageDown
        ' is expected to lower its Top, so a smaller value means the rows have moved up.
        Return GetType(DrareLor.DrareLor).GetField("_BralerioItems", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(List).Top
    End Function

    ' Sends a key to the form as a key press reaches it.
    Private Shared Sub Press(ByVal Key As Keys)
        ' The key goes in WParam of a message for frmMain's handle and is passed with the key to
        ' Form's protected ProcessCmdKey, so the form's shortcut handling sees it with no real
        ' keyboard input.
        Dim Msg As Message = Message.Create(AppForms.frmMain.Handle, &H100, New IntPtr(Key), IntPtr.Zero)
        GetType(Form).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(AppForms.frmMain, {Msg, Key})
    End Sub

    <Fact>
    Public Sub BuildOptionsLabelAndCtrlBShowTheBuildOptionList()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' LKV is clicked first so that LDV switches from another view; LKV
                           ' again before Ctrl+B means the shortcut, not the label, brings the
                           ' list back.
                           Click(.LKV)
                           Click(.LDV)
                           Assert.Same(.XIListViewSomething, Shown())
                           Click(.LKV)
                           Press(Keys.Control Or Keys.B)
                           Assert.Same(.XIListViewSomething, Shown())
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub CustomFontsLabelAndCtrlFShowTheFontList()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' LDV first so that LIV switches from another view; LDV again before
                           ' Ctrl+F tests the shortcut from another view.
                           Click(.LDV)
                           Click(.LIV)
                           Assert.Same(.XIListViewFont, Shown())
                           Click(.LDV)
                           Press(Keys.Control Or Keys.F)
                           Assert.Same(.XIListViewFont, Shown())
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub EnterOnAFontSetsTheFontOfThePreviewHeads()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           Click(.LIV)
                           ' The font list's last row is used; field 2 of its tab-separated text
                           ' holds the font name.
                           Dim Row As Integer = .XIListViewFont.XI_RowsCount
                           Dim Text As String = .XIListViewFont.XI_RowTextGet(Row)
                           Dim Name As String = Split(Text, vbTab)(2)
                           ' The chosen font must differ from the current one, otherwise the
                           ' checks after Enter would pass with nothing changed.
                           Assert.NotEqual(Name, BrateNor.Stream.XI_14FO1)
                           ' The list hands a key to its host as it has come, with the row it is on.
                           .XIListViewCommand("XIListViewFont", New PreviewKeyDownEventArgs(Keys.Enter), "", Text, Row, "")
                           Assert.Equal(Name, BrateNor.Stream.XI_14FO1)
                           ' LDP shows the name with an "F/" prefix, and the preview keeps it in
                           ' its private XI_SpecialFontName.
                           Assert.Equal("F/" & Name, .LDP.Text)
                           Assert.Equal(Name, GetType(DrareLor.DrareLor).GetField("XI_SpecialFontName", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(.XIListViewBuild))
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub VariableTextCtrlGStaysBehindTheProfessionalKey()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' With LLV hidden, Ctrl+G must leave in place the list that LDV has
                           ' just shown.
                           Assert.False(.LLV.Visible)
                           Click(.LDV)
                           Press(Keys.Control Or Keys.G)
                           Assert.Same(.XIListViewSomething, Shown())
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub BuildSearchLabelAndF3ShowTheSearchPanel()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Click(.LDV)
                           Click(.LKV)
                           ' Visible is checked as well, beyond plBoss being plBralerio's first
                           ' child.
                           Assert.Same(.plBoss, Shown())
                           Assert.True(.plBoss.Visible)
                           Click(.LDV)
                           Press(Keys.F3)
                           Assert.Same(.plBoss, Shown())
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SearchFindsAThemeABuildCodeAStyleAndAFont()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Click(.LKV)
                           ' Each tuple pairs a scope button with the list it searches and the tab
                           ' field (counting from 0) to compare; for example rbCode searches
                           ' XIListViewSomething on field 3.
                           For Each Target In {Tuple.Create(.rbTheme, .XIListViewSkins, 1),
                                               Tuple.Create(.rbCode, .XIListViewSomething, 3),
                                               Tuple.Create(.rbStyle, .XIListViewStyle, 1),
                                               Tuple.Create(.rbFont, .XIListViewFont, 2)}
                               Dim List As DrareLor.DrareLor = Target.Item2
                               ' The text comes from the list's last row, so a match exists; an
                               ' earlier row may match first, so the check takes any selected row
                               ' whose field contains the text, ignoring case.
                               Dim Wanted As String = Split(List.XI_RowTextGet(List.XI_RowsCount), vbTab)(Target.Item3)
                               Target.Item1.Checked = True
                               .txtSearch.Text = Wanted
                               Click(.pbSearch)
                               Assert.Contains(LCase(Wanted), LCase(Split(List.XI_RowTextGet(List.XI_RowSelected), vbTab)(Target.Item3)))
                           Next
                           ' The box is cleared so the text does not carry into later tests on the
                           ' same form.
                           .txtSearch.Text = ""
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SearchSaysSoWhenNothingIsFound()
        OnUiThread(Sub()
                       Dim Said As String = Nothing
                       ' With no match, clicking pbSearch shows a modal Ask, so the answer comes
                       ' from a timer whose ticks run in that dialog's loop.
                       Dim Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                       AddHandler Answer.Tick, Sub()
                                                   If AskWaiting() Then
                                                       Said = AppForms.Ask.XI_LBMSG
                                                       ' Answering No closes Ask and lets the search click
                                                       ' return; the message is kept so the test can check
                                                       ' that it names the missing text.
                                                       Click(AppForms.Ask.NOMSG)
                                                   End If
                                               End Sub
                       With AppForms.frmMain
                           Click(.LKV)
                           .rbStyle.Checked = True
                           .txtSearch.Text = "No such style"
                           Answer.Start()
                           Click(.pbSearch)
                           Answer.Dispose()
                           .txtSearch.Text = ""
                       End With
                       Assert.Equal("No such style", Said)
                   End Sub)
    End Sub

    <Fact>
    Public Sub Xigt1InTheSearchBoxFillsThePreviewWithSampleRows()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Click(.LKV)
                           ' "xigt1" in the search box is read when LBV is clicked, which fills
                           ' the preview with 16 sample rows; the box is cleared straight after.
                           .txtSearch.Text = "xigt1"
                           Click(.LBV)
                           .txtSearch.Text = ""
                           Assert.Equal(16, .XIListViewBuild.XI_RowsCount)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub PageDownAndPageUpInTheTextListScrollTheTextList()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' Both tops are recorded: the text list must scroll away and back, and
                           ' the font list must not move, so the key reaches only the list named
                           ' in the call.
                           Dim FontTop As Integer = RowsTop(.XIListViewFont), TextTop As Integer = RowsTop(.XIListViewText)
                           ' The key goes through XIListViewCommand as the list hands it on, named
                           ' as XIListViewText, with row 1 and its text.
                           .XIListViewCommand("XIListViewText", New PreviewKeyDownEventArgs(Keys.PageDown), "", .XIListViewText.XI_RowTextGet(1), 1, "")
                           ' The wait's result is ignored; the assertion that follows does the
                           ' check.
                           PumpUntil(Function() RowsTop(AppForms.frmMain.XIListViewText) <> TextTop, 2)
                           Assert.True(RowsTop(.XIListViewText) < TextTop)
                           .XIListViewCommand("XIListViewText", New PreviewKeyDownEventArgs(Keys.PageUp), "", .XIListViewText.XI_RowTextGet(1), 1, "")
                           PumpUntil(Function() RowsTop(AppForms.frmMain.XIListViewText) = TextTop, 2)
                           Assert.Equal(TextTop, RowsTop(.XIListViewText))
                           Assert.Equal(FontTop, RowsTop(.XIListViewFont))
                       End With
                   End Sub)
    End Sub

End Class
