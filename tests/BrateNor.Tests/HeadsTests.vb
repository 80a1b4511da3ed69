Imports System.IO

Public Class HeadsTests

    ''' <summary>
    ''' Raises Click by calling the protected OnClick through reflection, so the control's Click
    ''' handlers run at once on this thread, with no mouse input and whether or not the control can
    ''' take focus.
    ''' </summary>
    Private Shared Sub ClickOn(ByVal Ctl As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {EventArgs.Empty})
    End Sub

    ' Opens Heads as Open does, runs Job while it is shown, then closes it with its Close label.
    Private Shared Sub WithHeadsOpen(ByVal Open As Action, ByVal Job As Action)
        ' Failure carries an exception out of the Tick handler, since one thrown there would land
        ' in the message loop rather than reach the test; it is rethrown after Open returns.
        Dim Failure As Exception = Nothing
        ' Open may not return while Heads is shown, so the work runs from Tick, which fires from
        ' whatever message loop is pumping at the time, the dialog's own included.
        Dim T As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler T.Tick, Sub()
                               ' Ticks before Heads becomes visible do nothing; the first tick
                               ' that sees it stops the timer, so Job and the close run once.
                               If Not AppForms.Heads.Visible Then Exit Sub
                               T.Stop()
                               ' Job's exception is kept rather than thrown so the close below
                               ' still runs and Heads does not stay open into the next test.
                               Try
                                   Job()
                               Catch ex As Exception
                                   Failure = ex
                               End Try
                               ' Heads is closed through its own Close label;
                               ' MenuOpensHeadsAndCloseHidesTheSameInstance expects this to hide
                               ' the form and keep the same instance.
                               ClickOn(AppForms.Heads.CANMSG)
                               ' If Heads is still visible after five seconds of pumping, that is
                               ' recorded as the failure and the form is closed directly so Open
                               ' can return.
                               If Not PumpUntil(Function() Not AppForms.Heads.Visible, 5) Then
                                   Failure = New Exception("Close left Heads open.")
                                   AppForms.Heads.Close()
                               End If
                           End Sub
        T.Start()
        Open()
        T.Dispose()
        ' The original exception becomes InnerException, so the test fails on the calling thread
        ' and the failure still points back to Job.
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    Private Shared Sub OpenByMenu()
        AppForms.frmMain.HeadOptionsToolStripMenuItem.PerformClick()
    End Sub

    ' Field Index of the preview's head Head (1-based), as XI_HeadsCreate records it.
    Private Shared Function HeadField(ByVal Head As Integer, ByVal Index As Integer) As String
        ' ColumnColl is a private Collection in the DrareLor preview, read through reflection;
        ' each entry holds one head's settings as a tab-separated string.
        Dim Columns As Collection = GetType(DrareLor.DrareLor).GetField("ColumnColl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(AppForms.frmMain.XIListViewBuild)
        ' Head indexes the Collection from 1, while Index indexes the split array from 0, so
        ' HeadField(1, 6) is the seventh tab field of the first head.
        Return Split(Columns(Head), vbTab)(Index)
    End Function

    <Fact>
    Public Sub MenuOpensHeadsAndCloseHidesTheSameInstance()
        OnUiThread(Sub()
                       ' The instance is kept because a disposed default form would be replaced by
                       ' a new one, and then the Same check below would fail.
                       Dim Before As BrateNor.Heads = AppForms.Heads
                       Dim Shown As Boolean = False
                       WithHeadsOpen(AddressOf OpenByMenu, Sub() Shown = True)
                       Assert.True(Shown)
                       Assert.False(Before.Visible)
                       Assert.False(Before.IsDisposed)
                       Assert.Same(Before, AppForms.Heads)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HeadOptionsLabelOpensHeads()
        OnUiThread(Sub()
                       Dim Shown As Boolean = False
                       ' The LFV label on frmMain is expected to open the same Heads dialog that
                       ' the menu opens.
                       WithHeadsOpen(Sub() ClickOn(AppForms.frmMain.LFV), Sub() Shown = True)
                       Assert.True(Shown)
                       Assert.False(AppForms.Heads.Visible)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HeadFontStyleAndRowMarginRedrawTheHeads()
        OnUiThread(Sub()
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         ' Setting Text runs the box's change handling, which
                                         ' redraws the preview; PumpUntil gives the redraw up to
                                         ' five seconds to reach the head records.
                                         AppForms.Heads.TAHFS.Text = "2"
                                         Assert.True(PumpUntil(Function() HeadField(1, 6) = "2", 5))
                                         AppForms.Heads.TBRM.Text = "7"
                                         Assert.True(PumpUntil(Function() HeadField(2, 11) = "7", 5))
                                     End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RowAlignmentOfHeadSixRedrawsTheHeads()
        OnUiThread(Sub()
                       ' The head count is saved and set to 6 so a sixth head exists to check; it
                       ' is put back once Heads has closed.
                       Dim Count As String = AppForms.frmMain.TGE.Text
                       AppForms.frmMain.TGE.Text = "6"
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         AppForms.Heads.TFRA.Text = "3"
                                         ' The row alignment choice "3" must be stored in field 9
                                         ' of head 6 as the decimal text of TextFormatFlags.Right.
                                         Assert.True(PumpUntil(Function() HeadField(6, 9) = CStr(CInt(TextFormatFlags.Right)), 5))
                                     End Sub)
                       AppForms.frmMain.TGE.Text = Count
                   End Sub)
    End Sub

    <Fact>
    Public Sub RowTextStyleRebuildsTheRows()
        OnUiThread(Sub()
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         AppForms.Heads.TARS.Text = "1"
                                         ' Row 1's text is split on "-{XIG}-", and part 2
                                         ' (counting from 0) is expected to carry the row text
                                         ' style just chosen.
                                         Assert.True(PumpUntil(Function() Split(AppForms.frmMain.XIListViewBuild.XI_RowTextGet(1, True), "-{XIG}-")(2) = "1", 5))
                                     End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RowTextStyleRightAfterAWidthEditStillRebuildsTheRows()
        OnUiThread(Sub()
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         ' Width is kept so it can be restored at the end; the
                                         ' width edit comes just before the style edit, so the
                                         ' style change arrives while the width change may still
                                         ' be in progress.
                                         Dim Width As String = AppForms.Heads.TAHW.Text
                                         ' "3" is picked when the box already holds "2", and "2"
                                         ' otherwise, so the style text always changes and the
                                         ' rebuild can be seen.
                                         Dim Style As String = If(AppForms.Heads.TARS.Text = "2", "3", "2")
                                         ' Val reads a non-numeric or empty width as 0, so in that
                                         ' case the edit writes "1".
                                         AppForms.Heads.TAHW.Text = CStr(Val(Width) + 1)
                                         AppForms.Heads.TARS.Text = Style
                                         Assert.True(PumpUntil(Function() Split(AppForms.frmMain.XIListViewBuild.XI_RowTextGet(1, True), "-{XIG}-")(2) = Style, 5))
                                         AppForms.Heads.TAHW.Text = Width
                                     End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub GridWidthUpdatesThePreview()
        OnUiThread(Sub()
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         AppForms.Heads.TAGW.Text = "3"
                                         Assert.True(PumpUntil(Function() AppForms.frmMain.XIListViewBuild.XI_GridWidth = 3, 5))
                                         ' The grid width is set back to 1 so that later tests
                                         ' sharing the form do not see 3.
                                         AppForms.Heads.TAGW.Text = "1"
                                     End Sub)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OkAppliesTheMirandaThemeWithItsRange()
        OnUiThread(Sub()
                       WithHeadsOpen(AddressOf OpenByMenu,
                                     Sub()
                                         AppForms.Heads.TMAF.Text = "2"
                                         AppForms.Heads.TMBF.Text = "5"
                                         ' The two boxes are expected to reach the Stream fields
                                         ' while Heads is still open, before OK.
                                         Assert.True(PumpUntil(Function() BrateNor.Stream.XI_36AD6 = 2 AndAlso BrateNor.Stream.XI_36AD7 = 5, 5))
                                         ' Heads is closed through YESMSG inside Job, so the Close
                                         ' click in WithHeadsOpen finds it already hidden and its
                                         ' wait ends at once.
                                         ClickOn(AppForms.Heads.YESMSG)
                                     End Sub)
                       Assert.True(AppForms.frmMain.ThemeMirandaToolStripMenuItem.Checked)
                       Assert.True(BrateNor.Stream.XI_36AD5)
                       Assert.Equal(21, AppForms.frmMain.XI_COLINDEX)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HeadEditsAreSavedWithTheDesignAndComeBack()
        OnUiThread(Sub()
                       Dim FileName As String = Path.Combine(Path.GetTempPath(), "BrateNorHeads", "HeadsTest.vb")
                       ' The folder is created first so the save has somewhere to write.
                       Directory.CreateDirectory(Path.GetDirectoryName(FileName))
                       WithHeadsOpen(AddressOf OpenByMenu, Sub() AppForms.Heads.TCHFF.Text = "7")
                       AppForms.frmMain.LIX.Text = FileName
                       AppForms.frmMain.XISaveFileTry()
                       ' The box is changed to "8" after the save, so "7" can only come back by
                       ' reopening the saved design.
                       AppForms.Heads.TCHFF.Text = "8"
                       ' The reopen waits, for up to ten seconds, until Stream.XI_ReleaseBuild is
                       ' True.
                       Assert.True(PumpUntil(Function() BrateNor.Stream.XI_ReleaseBuild, 10))
                       BrateNor.Stream.OpenSubType(FileName, "")
                       Assert.Equal("7", AppForms.Heads.TCHFF.Text)
                   End Sub)
    End Sub

End Class
