Imports System.Reflection

''' <summary>
''' The main window's own face: its header and side labels, the tray icon and the title strip,
''' driven through the events the form joins.
''' </summary>
Public Class FaceTests

    ''' <summary>
    ''' Raise finds a protected On... method by its name with NonPublic and Instance binding on the
    ''' target's runtime type and invokes it with the one argument. The test thus fires the same
    ''' event handlers the form joined, without real mouse, paint or click input.
    ''' </summary>
    Private Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {Args})
    End Sub

    ' Hovering lights the label and leaving puts back the colour it had.
    Private Sub AssertLightsAndGoesBack(ByVal Labels As Label())
        For Each L As Label In Labels
            ' Colours are compared as ARGB integers. A named Color and one built from the same
            ' channels are then equal, and only a real change of channels fails or passes the
            ' checks.
            Dim Unlit As Integer = L.BackColor.ToArgb()
            ' No button, no clicks and a point at (5, 5) inside the label make a plain hover.
            Raise(L, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.NotEqual(Unlit, L.BackColor.ToArgb())
            Raise(L, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(Unlit, L.BackColor.ToArgb())
        Next
    End Sub

    <Fact>
    Public Sub HeaderLabelsLightOnHoverAndGoBackOnLeave()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' All nine header labels go through the same check. A label whose lit
                           ' colour matches its resting colour fails the NotEqual.
                           AssertLightsAndGoesBack({.LAM, .LBM, .LCM, .LDM, .LEM, .LFM, .LGM, .LHM, .LIM})
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SideLabelsLightOnHoverAndGoBackToTheirOwnColour()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' Eight of the twelve side labels are hovered here, LDV to LLV. LAV,
                           ' LBV, LCV and LEV are only painted, in the next test.
                           AssertLightsAndGoesBack({.LDV, .LFV, .LGV, .LHV, .LIV, .LJV, .LKV, .LLV})
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub SideLabelsPaintTheirFaceAndText()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           For Each L As Label In {.LAV, .LBV, .LCV, .LDV, .LEV, .LFV, .LGV, .LHV, .LIV, .LJV, .LKV, .LLV}
                               ' The label paints into a bitmap of its own size instead of the
                               ' screen. Using disposes the Graphics and the Bitmap after each
                               ' label.
                               Using B As New Bitmap(L.Width, L.Height), G As Graphics = Graphics.FromImage(B)
                                   Raise(L, "OnPaint", New PaintEventArgs(G, L.ClientRectangle))
                                   ' The face runs from its back colour at the top to darker below.
                                   Assert.True(B.GetPixel(2, 3).R > B.GetPixel(2, L.Height - 4).R, L.Name)
                                   Dim TextPixels As Integer = 0
                                   ' Text is sought in the middle three fifths of the width, away
                                   ' from the edges. With integer division a width of 100 scans X
                                   ' from 20 to 80, and the rows run from 3 to Height - 5.
                                   For X As Integer = L.Width \ 5 To L.Width * 4 \ 5
                                       For Y As Integer = 3 To L.Height - 5
                                           If B.GetPixel(X, Y).G >= 200 Then TextPixels += 1
                                       Next
                                   Next
                                   ' A pixel counts as text when its green channel is at least
                                   ' 200. More than ten such pixels are needed, and a failing
                                   ' label is named in the message.
                                   Assert.True(TextPixels > 10, L.Name)
                               End Using
                           Next
                       End With
                   End Sub)
    End Sub

    ' Xvfb has no window manager to minimise the window nor a system tray to click: the tray
    ' icon's Click is raised through NotifyIcon's own OnClick.
    <Fact>
    Public Sub TrayIconClickBringsBackTheMinimisedWindow()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           Raise(.pbMini, "OnClick", EventArgs.Empty)
                           ' xUnit's precision overload rounds both values to two decimals.
                           ' Clicking pbMini must leave the form faded to 0.01 opacity, not gone
                           ' from the screen.
                           Assert.Equal(0.01, .Opacity, 2)
                           ' One tray click must restore all three at once: full opacity, the
                           ' Normal state and visibility.
                           Raise(.TrayIcon, "OnClick", EventArgs.Empty)
                           Assert.Equal(1.0, .Opacity)
                           Assert.Equal(FormWindowState.Normal, .WindowState)
                           Assert.True(.Visible)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub DraggingTheTitleStripMovesTheWindow()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' The start-up timer toggles the window once; it goes first.
                           PumpUntil(Function() Not .TmLoad.Enabled, 10)
                           ' XIWindows 2 marks the maximised state, as the next test shows after
                           ' pbMax. A maximised window is put back first, so the drag moves a
                           ' normal one.
                           If .XIWindows = 2 Then Raise(.pbMax, "OnClick", EventArgs.Empty)
                           PumpUntil(Function() .Opacity = 1, 10)
                           Dim Start As Point = .Location
                           ' The mouse goes down at (100, 10) and moves to (130, 25) with the left
                           ' button held, an offset of 30 by 15. The window must move by that
                           ' difference from Start, not jump to the point.
                           Raise(.XI_AX, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 10, 0))
                           Raise(.XI_AX, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 130, 25, 0))
                           Assert.Equal(New Point(Start.X + 30, Start.Y + 15), .Location)
                       End With
                   End Sub)
    End Sub

    <Fact>
    Public Sub MaxButtonAndTitleStripDoubleClickToggleMaximise()
        OnUiThread(Sub()
                       With AppForms.frmMain
                           ' The start-up timer toggles the window once; it goes first.
                           PumpUntil(Function() Not .TmLoad.Enabled, 10)
                           If .XIWindows = 2 Then Raise(.pbMax, "OnClick", EventArgs.Empty)
                           ' These bounds, taken before maximising, are what the double-click must
                           ' restore exactly.
                           Dim Bounds As Rectangle = .Bounds
                           Raise(.pbMax, "OnClick", EventArgs.Empty)
                           Assert.Equal(2, .XIWindows)
                           ' Maximising fills the primary screen's working area, not the whole
                           ' screen.
                           Assert.Equal(Screen.PrimaryScreen.WorkingArea.Size, .Size)
                           Raise(.XI_AX, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 100, 10, 0))
                           Assert.Equal(1, .XIWindows)
                           Assert.Equal(Bounds, .Bounds)
                           ' PumpUntil returns whether the condition came true within its limit.
                           ' The toggle is expected to end with the form faded back to full
                           ' opacity.
                           Assert.True(PumpUntil(Function() .Opacity = 1, 10))
                       End With
                   End Sub)
    End Sub

End Class
