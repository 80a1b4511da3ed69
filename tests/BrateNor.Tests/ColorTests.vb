Imports System.IO
Imports System.Reflection

''' <summary>
''' The colour panel's jobs on an opened design: swatches, dropping a colour on a swatch, the
''' Miranda toggle, the Smooth Column pair, Undo and Redo, Custom Colors and the panel's paint.
''' </summary>
Public Class ColorTests

    ''' <summary>
    ''' Non-public instance members: the protected event raisers of Control, such as OnMouseDown and
    ''' OnDragDrop, and the form's private parts. Without NonPublic, GetMethod would return Nothing
    ''' and the Invoke after it would throw.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Saves a design whose theme is Custom (1) and opens it as a user opens a control source file.
    Private Shared Sub OpenDesign()
        With AppForms.frmMain
            ' A design that is already shown, with XIIndependent off, is the state waited for at
            ' the end of this method, so later tests reuse it instead of saving and opening it
            ' again.
            If .plBuild.Visible AndAlso Not .XIIndependent Then Exit Sub
            Dim Folder As String = Path.Combine(Path.GetTempPath(), "BrateNorColors")
            ' CreateDirectory does nothing when the folder is already there, so every test can
            ' call it.
            Directory.CreateDirectory(Folder)
            Dim FileName As String = Path.Combine(Folder, "ColorTest.vb")
            BrateNor.Stream.XI_56AS8 = "1"
            ' XISaveFileTry takes no file argument, so the name it saves under is handed over
            ' through LIX.Text just before the call.
            .LIX.Text = FileName
            .XISaveFileTry()
            BrateNor.Stream.OpenSubType(FileName, "")
            ' The open finishes on the message loop, so the method pumps until the preview panel
            ' shows. If the limit of 30 runs out first, PumpUntil's False fails the Assert.
            Assert.True(PumpUntil(Function() .plBuild.Visible AndAlso Not .XIIndependent, 30))
        End With
    End Sub

    ' Lets the undo timer run out, so the next job records its own undo entry.
    Private Shared Sub UndoReleased()
        ' The result is not asserted, so a timer still running after the limit of 5 lets the test
        ' go on.
        PumpUntil(Function() Not AppForms.frmMain.TmUndoRelease.Enabled, 5)
    End Sub

    ' Lets the paints and timers a job leaves behind run out before the next job, or before the
    ' runner unloads the tests, which under Mono can stall on a UI thread still painting.
    Private Shared Sub Settle()
        ' The condition is never true, so this always pumps for the whole limit: a fixed wait
        ' rather than a wait for some state.
        PumpUntil(Function() False, 1)
    End Sub

    Private Shared Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal Args As EventArgs)
        ' The method is looked up on Control, where it is declared. Invoke still dispatches
        ' virtually, so an override in the target's own type is the one that runs.
        GetType(Control).GetMethod(Method, Hidden).Invoke(Target, {Args})
    End Sub

    ' Drops a colour on a swatch as a drag from another swatch carries it: "R, G, B, source".
    Private Shared Function Drop(ByVal Target As Control, ByVal Colour As Color, ByVal Source As String) As DragEventArgs
        Dim Data As New DataObject()
        ' For example Color.FromArgb(150, 90, 140) dropped from COL_CUSTOM10A carries "150, 90,
        ' 140, COL_CUSTOM10A" under the "XIColor" format.
        Data.SetData("XIColor", False, Colour.R & ", " & Colour.G & ", " & Colour.B & ", " & Source)
        ' Effect starts at None, so the Effect the handler leaves on this object shows whether the
        ' drag over was accepted. The drop that follows gets its own arguments with Move already
        ' set.
        Dim Over As New DragEventArgs(Data, 1, 0, 0, DragDropEffects.Move, DragDropEffects.None)
        Raise(Target, "OnDragOver", Over)
        Raise(Target, "OnDragDrop", New DragEventArgs(Data, 1, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        Return Over
    End Function

    <Fact>
    Public Sub ClickingEachSwatchSelectsItsSlot()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' Array position plus one is the slot number, so COL_CUSTOM01A is slot
                           ' 1, COL_IMAGE02A slot 18 and COL_MIRANDA01A slot 21.
                           Dim Swatches As Control() = {.COL_CUSTOM01A, .COL_CUSTOM02A, .COL_CUSTOM03A, .COL_CUSTOM04A, .COL_CUSTOM05A, .COL_CUSTOM06A, .COL_CUSTOM07A, .COL_CUSTOM08A, .COL_CUSTOM09A, .COL_ASTON01A, .COL_ASTON02A, .COL_ASTON03A, .COL_CRAZY01A, .COL_CRAZY02A, .COL_CRAZY03A, .COL_CRAZY04A, .COL_IMAGE01A, .COL_IMAGE02A, .COL_IMAGE03A, .COL_CUSTOM10A, .COL_MIRANDA01A}
                           ' Starting from 0 means the first click must itself set XI_COLINDEX to
                           ' 1.
                           .XI_COLINDEX = 0
                           For Slot As Integer = 1 To 21
                               Dim Swatch As Control = Swatches(Slot - 1)
                               ' A right click selects without starting a drag.
                               Raise(Swatch, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                               ' Each click must select its own slot and label it "N." in LMM, and
                               ' the three sliders must take the swatch's R, G and B. CInt turns
                               ' the Byte channels into the sliders' Integer values.
                               Assert.Equal(Slot, .XI_COLINDEX)
                               Assert.Equal(Slot & ".", .LMM.Text)
                               Assert.Equal(CInt(Swatch.BackColor.R), .COL_RED.Value)
                               Assert.Equal(CInt(Swatch.BackColor.G), .COL_GREEN.Value)
                               Assert.Equal(CInt(Swatch.BackColor.B), .COL_BLUE.Value)
                           Next
                           ' A theme's swatch belongs to its theme, COL_CUSTOM06A-09A to their toggles.
                           Assert.True(BrateNor.Stream.XI_32AD5 And BrateNor.Stream.XI_33AD5 And BrateNor.Stream.XI_31AD5 And BrateNor.Stream.XI_36AD5)
                           ' The menu checks are read after all 21 clicks, so they show the state
                           ' the whole run leaves behind, not the state after any one click.
                           Assert.True(.ApplicationBackColorToolStripMenuItem.Checked And .NewGridColorToolStripMenuItem.Checked)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub DroppingASwatchOnAnotherCopiesItsColourToThePreview()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           Dim Colour As Color = Color.FromArgb(150, 90, 140)
                           Dim Over As DragEventArgs = Drop(.COL_CUSTOM02A, Colour, "COL_CUSTOM10A")
                           ' Move shows that the drag over was accepted.
                           Assert.Equal(DragDropEffects.Move, Over.Effect)
                           Assert.Equal(Colour.ToArgb(), .COL_CUSTOM02A.BackColor.ToArgb())
                           Assert.Equal(2, .XI_COLINDEX)
                           ' Slot 2's colour is read back from XI_02COL4, just as slot 3's is read
                           ' from XI_03COL4 in the undo test.
                           Assert.Equal(Colour.ToArgb(), BrateNor.Stream.XI_02COL4.Color.ToArgb())
                           ' Slot 2 is the head text of the Custom theme.
                           Assert.Equal(Colour.ToArgb(), .XIListViewBuild.XI_ColorHeadText.Color.ToArgb())
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub MirandaToggleTurnsItsColourOnAndOff()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' The starting state is read rather than assumed, because the opened
                           ' design is shared with earlier tests.
                           Dim WasOn As Boolean = BrateNor.Stream.XI_36AD5
                           .ThemeMirandaToolStripMenuItem.PerformClick()
                           Assert.Equal(Not WasOn, BrateNor.Stream.XI_36AD5)
                           Assert.Equal(Not WasOn, .ThemeMirandaToolStripMenuItem.Checked)
                           ' Turning the toggle on selects slot 21, the Miranda swatch, while
                           ' turning it off leaves no slot selected.
                           Assert.Equal(If(WasOn, 0, 21), .XI_COLINDEX)
                           ' The second click has to give back both the flag and the check mark,
                           ' so the shared design ends as it began.
                           .ThemeMirandaToolStripMenuItem.PerformClick()
                           Assert.Equal(WasOn, BrateNor.Stream.XI_36AD5)
                           Assert.Equal(WasOn, .ThemeMirandaToolStripMenuItem.Checked)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SmallColorSpreadAndSmoothColorMotionTurnEachOtherOff()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' The unregistered program is no Standard licence, so Smooth Color Motion turns on.
                           BrateNor.Stream.XI_22DS1 = True : .SmallColorSpreadToolStripMenuItem.Checked = True
                           ' Both flags and both menu checks are set together, so the toggling
                           ' starts from a known pair whatever earlier tests left.
                           BrateNor.Stream.XI_23DS1 = False : .SmoothColorMotionToolStripMenuItem.Checked = False
                           ' COL_CUSTOM05A's colour is kept so the test can check that neither
                           ' toggle changes it.
                           Dim Kept As Integer = .COL_CUSTOM05A.BackColor.ToArgb()
                           .SmoothColorMotionToolStripMenuItem.PerformClick()
                           Assert.True(BrateNor.Stream.XI_23DS1 And .SmoothColorMotionToolStripMenuItem.Checked)
                           ' Turning Smooth Color Motion on must also clear Small Color Spread,
                           ' both the flag and the menu check.
                           Assert.False(BrateNor.Stream.XI_22DS1 Or .SmallColorSpreadToolStripMenuItem.Checked)
                           .SmallColorSpreadToolStripMenuItem.PerformClick()
                           Assert.True(BrateNor.Stream.XI_22DS1 And .SmallColorSpreadToolStripMenuItem.Checked)
                           Assert.False(BrateNor.Stream.XI_23DS1 Or .SmoothColorMotionToolStripMenuItem.Checked)
                           Assert.Equal(Kept, .COL_CUSTOM05A.BackColor.ToArgb())
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SmoothColorMotionStaysBehindTheStandardLicenceCheck()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' The edition is saved so it can be put back straight after the click.
                           Dim Edition As Integer = .StumbleBassy
                           Dim Asked As Boolean = False
                           ' The question would otherwise wait for a user. The timer ticks from
                           ' the message loop that keeps running while the question is open, so it
                           ' can close the question and record that it was asked.
                           Dim Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                           AddHandler Answer.Tick, Sub()
                                                       ' In a single-line If, both statements after Then
                                                       ' run only when the condition holds.
                                                       If AppForms.Ask.Visible Then Asked = True : AppForms.Ask.Close()
                                                   End Sub
                           BrateNor.Stream.XI_23DS1 = False : .SmoothColorMotionToolStripMenuItem.Checked = False
                           BrateNor.Stream.XI_22DS1 = True : .SmallColorSpreadToolStripMenuItem.Checked = True
                           ' 1 is a Standard licence, which XISetBuildCode bars from 23DS1.
                           .StumbleBassy = 1
                           ' The timer runs only around the click, so it cannot close an Ask that
                           ' belongs to another job.
                           Answer.Start()
                           .SmoothColorMotionToolStripMenuItem.PerformClick()
                           Answer.Stop()
                           ' The edition is put back before any Assert, so a failing check still
                           ' leaves StumbleBassy as it was.
                           .StumbleBassy = Edition
                           Assert.True(Asked)
                           ' The refused click must leave Smooth Color Motion off and Small Color
                           ' Spread on, in both the flags and the menu checks.
                           Assert.False(BrateNor.Stream.XI_23DS1 Or .SmoothColorMotionToolStripMenuItem.Checked)
                           Assert.True(BrateNor.Stream.XI_22DS1 And .SmallColorSpreadToolStripMenuItem.Checked)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub CtrlZUndoesTheLastColourChangeAndCtrlYRedoesIt()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' The form hands a key pressed in it to the menus' shortcut keys.
                           Dim Keys As MethodInfo = GetType(Form).GetMethod("ProcessCmdKey", Hidden)
                           ' &H100 is WM_KEYDOWN. Both parameters stay zero because ProcessCmdKey
                           ' is given the key combination as its own argument.
                           Dim KeyDown As Message = Message.Create(.Handle, &H100, IntPtr.Zero, IntPtr.Zero)
                           Dim Old As Integer = .COL_CUSTOM03A.BackColor.ToArgb()
                           Dim Colour As Color = Color.FromArgb(60, 200, 90)
                           ' Each job in this test is separated from the next by a released undo
                           ' timer: the drop, the Ctrl+Z and the Ctrl+Y.
                           UndoReleased()
                           Drop(.COL_CUSTOM03A, Colour, "COL_IMAGE01A")
                           Assert.Equal(Colour.ToArgb(), .COL_CUSTOM03A.BackColor.ToArgb())
                           UndoReleased()
                           Keys.Invoke(AppForms.frmMain, {KeyDown, Windows.Forms.Keys.Control Or Windows.Forms.Keys.Z})
                           Assert.Equal(Old, .COL_CUSTOM03A.BackColor.ToArgb())
                           UndoReleased()
                           Keys.Invoke(AppForms.frmMain, {KeyDown, Windows.Forms.Keys.Control Or Windows.Forms.Keys.Y})
                           Assert.Equal(Colour.ToArgb(), .COL_CUSTOM03A.BackColor.ToArgb())
                           ' The redo has to reach the design's slot 3 colour as well, not just
                           ' the swatch.
                           Assert.Equal(Colour.ToArgb(), BrateNor.Stream.XI_03COL4.Color.ToArgb())
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub UndoHistoryKeepsTheLast30Changes()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' Each of the 32 toggles comes after a released timer, so each one is a
                           ' separate change. 32 is even, so the Miranda state ends as it began.
                           For Change As Integer = 1 To 32
                               UndoReleased()
                               .ThemeMirandaToolStripMenuItem.PerformClick()
                           Next
                           ' 32 recorded changes leave 30 entries, so the history is capped there.
                           Assert.Equal(30, .XIUndoBase.Count)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub CustomColorsOpensTheColourDialog()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           Dim Shown As Boolean = False
                           Dim Answer As New System.Windows.Forms.Timer With {.Interval = 200}
                           AddHandler Answer.Tick, Sub()
                                                       ' The colour dialog is found as any modal form other
                                                       ' than the main form.
                                                       For Each Dialog As Form In Application.OpenForms
                                                           ' Exit For leaves the loop right after Close, before
                                                           ' the enumeration can see OpenForms change.
                                                           If Dialog.Modal AndAlso Dialog IsNot AppForms.frmMain Then Shown = True : Dialog.Close() : Exit For
                                                       Next
                                                   End Sub
                           Answer.Start()
                           .CustomColorsToolStripMenuItem.PerformClick()
                           Answer.Stop()
                           Assert.True(Shown)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub ColourPanelIsPaintedWithItsWave()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' The panel needs no opened design. Its Region is cleared first, so the
                           ' Assert passes only if the paint sets a new one.
                           .pbColors.Region = Nothing
                           ' The paint is drawn onto an off-screen bitmap the size of the panel.
                           ' Using disposes both the bitmap and its Graphics.
                           Using Canvas As New Bitmap(.pbColors.Width, .pbColors.Height), Painter As Graphics = Graphics.FromImage(Canvas)
                               ' Invoke dispatches to whatever OnPaint override the panel's own
                               ' type has.
                               GetType(PictureBox).GetMethod("OnPaint", Hidden).Invoke(.pbColors, {New PaintEventArgs(Painter, .pbColors.ClientRectangle)})
                           End Using
                           Assert.NotNull(.pbColors.Region)
                           Settle()
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub ThemeChosenAfterColourChangesShowsItsOwnColours()
        OnUiThread(Sub()
                       OpenDesign()
                       With AppForms.frmMain
                           ' Reports a double click on theme row 5 of the skins list to the form,
                           ' which makes theme 5 the current theme.
                           .XIListViewCommand("XIListViewSkins", Nothing, "XIDoubleClick", "5", 5, 0)
                           Dim Ground As Integer = .pbPreview.BackColor.ToArgb()
                           ' The theme's own background and row colours are recorded before any
                           ' change, to compare with after the theme is chosen again.
                           Dim Rows As Integer = .XIListViewBuild.XI_ColorRows.Color.ToArgb()
                           ' Each toggle is clicked only when it is off, so it always ends up on.
                           If Not .ApplicationBackColorToolStripMenuItem.Checked Then .ApplicationBackColorToolStripMenuItem.PerformClick()
                           UndoReleased()
                           If Not .NewRowHighlightToolStripMenuItem.Checked Then .NewRowHighlightToolStripMenuItem.PerformClick()
                           ' With both toggles on, a red drop on COL_CUSTOM06A must change the
                           ' preview's background.
                           Drop(.COL_CUSTOM06A, Color.FromArgb(200, 50, 50), "COL_CUSTOM10A")
                           Assert.NotEqual(Ground, .pbPreview.BackColor.ToArgb())
                           ' Choosing the same theme again must bring back its own colours and
                           ' turn both toggles off.
                           .XIListViewCommand("XIListViewSkins", Nothing, "XIDoubleClick", "5", 5, 0)
                           Assert.Equal(Ground, .pbPreview.BackColor.ToArgb())
                           Assert.Equal(Rows, .XIListViewBuild.XI_ColorRows.Color.ToArgb())
                           Assert.False(.ApplicationBackColorToolStripMenuItem.Checked Or .NewRowHighlightToolStripMenuItem.Checked)
                           ' The tests share one form, so the design is left on theme 1, the
                           ' Custom theme OpenDesign saves.
                           .XIListViewCommand("XIListViewSkins", Nothing, "XIDoubleClick", "1", 1, 0)
                           Settle()
                       End With
                   End Sub)
    End Sub

End Class
