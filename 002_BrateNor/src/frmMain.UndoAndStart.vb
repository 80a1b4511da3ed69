' Keeps undo and redo history for colour edits in the build view and runs the form's start-up.
' Each history entry is one tab-separated string holding the undo count at creation, action name,
' old value, new value, colour slot and key, stored in a 1-based collection under that key and
' capped at 30 entries. XIUndoUsing(0) applies an entry's old value and moves the entry to the
' redo collection. XIRedoUsing pulls the newest redo entry back into undo and applies its new
' value through XIUndoUsing(1), and both do nothing while XIIndependent is True. frmMain_Load
' prepares file types, lists and settings, and TmLoad_Tick then opens the start-up file and
' restores the window.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends an entry under UndoKey. The key must not already be in XIRedoBase, because the
    ''' collection rejects duplicate keys and On Error Resume Next then skips the add without
    ''' notice. Past 30 entries the oldest, Item(1), is removed by the key read from its sixth
    ''' field, so the count settles back at 30.
    ''' </summary>
    Private Sub XIRedoCreate(ByVal UndoText As String, ByVal UndoKey As String)
        On Error Resume Next
        XIRedoBase.Add(UndoText, UndoKey)
        XIRedoCount = XIRedoBase.Count
        Select Case XIRedoBase.Count
            Case 0
                XIRedoCount = 0
            Case Is > 30
                Dim XIStreamArray() As String, XIStreamString As String
                XIStreamString = XIRedoBase.Item(1)
                XIStreamArray = Split(XIStreamString, vbTab)
                XIRedoBase.Remove(XIStreamArray(5))
        End Select
        ' LUC shows undo count, last undo key and redo count, for example 12/40/3.
        LUC.Text = XIUndoBase.Count & "/" & XIUndoKey & "/" & XIRedoBase.Count
    End Sub
    ''' <summary>
    ''' Takes the newest redo entry, Item(Count), drops it, and records it again as a fresh undo
    ''' entry with a new key before applying it. DisableColor and EnableColor swap on the way, so
    ''' redoing an entry whose undo disabled a slot enables it; other names are copied unchanged.
    ''' </summary>
    Private Sub XIRedoUsing()
        On Error Resume Next
        If XIIndependent = True Then Exit Sub
        Select Case XIRedoBase.Count
            Case 0
                Exit Sub
        End Select
        XIRedoCount = XIRedoBase.Count
        Dim XIStreamString As String, XIStreamArray() As String
        XIStreamString = XIRedoBase.Item(XIRedoCount)
        XIStreamArray = Split(XIStreamString, vbTab)
        ' If the sixth field does not name a stored key, nothing is applied and the entry stays in
        ' redo.
        Select Case XIRedoBase.Contains(XIStreamArray(5))
            Case True
                XIRedoBase.Remove(XIStreamArray(5))
                XIRedoCount = XIRedoBase.Count
                Select Case XIStreamArray(1)
                    Case "DisableColor"
                        XIUndoCreate("EnableColor", XIStreamArray(2), XIStreamArray(3), XIStreamArray(4))
                    Case "EnableColor"
                        XIUndoCreate("DisableColor", XIStreamArray(2), XIStreamArray(3), XIStreamArray(4))
                    Case Else
                        XIUndoCreate(XIStreamArray(1), XIStreamArray(2), XIStreamArray(3), XIStreamArray(4))
                End Select
                ' Code 1 applies field 3, the new value, of the newest undo entry and leaves that
                ' entry in undo. This is the entry just created unless XIUndoCreate returned early
                ' because the build panel was hidden or the 10 ms gate was armed.
                XIUndoUsing(1)
        End Select
        LUC.Text = XIUndoBase.Count & "/" & XIUndoKey & "/" & XIRedoBase.Count
    End Sub
    ''' <summary>
    ''' Records one change as a new undo entry with the next XIUndoKey. Nothing is recorded while
    ''' plBuild is hidden, and frmMain_Load hides it during start-up.
    ''' </summary>
    Private Sub XIUndoCreate(ByVal ControlName As String, ByVal OldValues As String, ByVal NewValues As String, Optional ByVal CodeValues As String = "")
        Dim XIStreamArray() As String, XIStreamString As String
        On Error Resume Next
        If plBuild.Visible = False Then Exit Sub
        ' TmUndoRelease works as a 10 ms gate. The first call arms it and is recorded; later calls
        ' before its Tick disables it return without recording, so of several calls within about
        ' 10 ms only the first is kept.
        If TmUndoRelease.Enabled <> True Then
            TmUndoRelease.Interval = 10
            TmUndoRelease.Enabled = True
        Else
            Exit Sub
        End If
        ' The key only grows, so each entry's key stays unique even after old entries are trimmed.
        ' It is also stored as the sixth field so that trimming and moving can find the entry.
        XIUndoKey = XIUndoKey + 1
        XIUndoBase.Add(XIUndoCount & vbTab & ControlName & vbTab & OldValues & vbTab & NewValues & vbTab & CodeValues & vbTab & XIUndoKey, XIUndoKey)
        ' Example: with 30 entries, adding key 45 makes 31, and the oldest, say key 15, is removed
        ' by reading 15 from its sixth field.
        Select Case XIUndoBase.Count
            Case 0
                XIUndoCount = 0
            Case Is > 30
                XIStreamString = XIUndoBase.Item(1)
                XIStreamArray = Split(XIStreamString, vbTab)
                XIUndoBase.Remove(XIStreamArray(5))
        End Select
        XIUndoCount = XIUndoBase.Count
        LUC.Text = XIUndoBase.Count & "/" & XIUndoKey & "/" & XIRedoBase.Count
    End Sub
    ''' <summary>
    ''' Applies the old value (field 2) of the newest undo entry. With Code 0 the entry then moves
    ''' to redo. Any other code leaves it in place, and Code 1 (a redo) applies the new value
    ''' (field 3) instead.
    ''' </summary>
    Private Sub XIUndoUsing(ByVal Code As Integer)
        Dim XIStreamArray() As String, XIStreamString As String
        On Error Resume Next
        If XIIndependent = True Then Exit Sub
        Select Case XIUndoBase.Count
            Case 0
                XIUndoCount = 0
                Exit Sub
        End Select
        XIUndoCount = XIUndoBase.Count
        ' The newest entry is the last item, since the collection is 1-based and appends at the
        ' end.
        XIStreamString = XIUndoBase.Item(XIUndoCount)
        XIStreamArray = Split(XIStreamString, vbTab)
        Select Case Code
            ' For a redo, the new value overwrites field 2 in the local array so the shared apply
            ' code below uses it; the string stored in the collection is unchanged.
            Case 1 : XIStreamArray(2) = XIStreamArray(3)
        End Select
        ' Field 4 holds the colour slot. Each colour case sets XI_COLINDEX from it, converting the
        ' text to a number, before the sliders and labels change and XI_ColorPlate runs.
        Select Case XIStreamArray(1)
            Case "COL_RED"
                XI_COLINDEX = XIStreamArray(4)
                COL_RED.Value = XIStreamArray(2) : LAB_RED.Text = XIStreamArray(2)
                XI_ColorPlate()
            Case "COL_GREEN"
                XI_COLINDEX = XIStreamArray(4)
                COL_GREEN.Value = XIStreamArray(2) : LAB_GREEN.Text = XIStreamArray(2)
                XI_ColorPlate()
            Case "COL_BLUE"
                XI_COLINDEX = XIStreamArray(4)
                COL_BLUE.Value = XIStreamArray(2) : LAB_BLUE.Text = XIStreamArray(2)
                XI_ColorPlate()
            Case "CustomColors"
                ' CustomColors values are written as red, green and blue joined by a comma and
                ' space, so "12, 200, 7" gives red 12, green 200 and blue 7.
                Dim XIStreamResult() As String = Split(XIStreamArray(2), ", ")
                XI_COLINDEX = XIStreamArray(4)
                COL_RED.Value = XIStreamResult(0) : LAB_RED.Text = XIStreamResult(0)
                COL_GREEN.Value = XIStreamResult(1) : LAB_GREEN.Text = XIStreamResult(1)
                COL_BLUE.Value = XIStreamResult(2) : LAB_BLUE.Text = XIStreamResult(2)
                XI_ColorPlate()
            ' Slot 100 only sets XI_COLINDEX to 1 without touching the sliders, and
            ' UndoActivateColor has no case 100, so it changes no toggle. Other slots reload their
            ' stored RGB. In both branches XI_COLINDEX returns to 0 after XI_ColorPlate.
            Case "DisableColor"
                UndoActivateColor(XIStreamArray(4), False)
                Select Case XIStreamArray(4)
                    Case "100"
                        XI_COLINDEX = 1
                    Case Else
                        Dim XIStreamResult() As String = Split(XIStreamArray(2), ", ")
                        XI_COLINDEX = XIStreamArray(4)
                        COL_RED.Value = XIStreamResult(0) : LAB_RED.Text = XIStreamResult(0)
                        COL_GREEN.Value = XIStreamResult(1) : LAB_GREEN.Text = XIStreamResult(1)
                        COL_BLUE.Value = XIStreamResult(2) : LAB_BLUE.Text = XIStreamResult(2)
                End Select
                XI_ColorPlate()
                XI_COLINDEX = 0
            ' Mirrors DisableColor, but switches the toggle on.
            Case "EnableColor"
                UndoActivateColor(XIStreamArray(4), True)
                Select Case XIStreamArray(4)
                    Case "100"
                        XI_COLINDEX = 1
                    Case Else
                        Dim XIStreamResult() As String = Split(XIStreamArray(2), ", ")
                        XI_COLINDEX = XIStreamArray(4)
                        COL_RED.Value = XIStreamResult(0) : LAB_RED.Text = XIStreamResult(0)
                        COL_GREEN.Value = XIStreamResult(1) : LAB_GREEN.Text = XIStreamResult(1)
                        COL_BLUE.Value = XIStreamResult(2) : LAB_BLUE.Text = XIStreamResult(2)
                End Select
                XI_ColorPlate()
                XI_COLINDEX = 0
        End Select
        ' Only Code 0 moves the entry: it is rebuilt field by field and stored in redo under the
        ' same key, then removed from undo. The counts shift by one, for example 5/40/0 becomes
        ' 4/40/1.
        Select Case XIUndoBase.Contains(XIStreamArray(5))
            Case True
                Select Case Code
                    Case 0
                        XIRedoCreate(XIStreamArray(0) & vbTab & XIStreamArray(1) & vbTab & XIStreamArray(2) & vbTab & XIStreamArray(3) & vbTab & XIStreamArray(4) & vbTab & XIStreamArray(5), XIStreamArray(5))
                        XIUndoBase.Remove(XIStreamArray(5))
                        XIUndoCount = XIUndoBase.Count
                End Select
        End Select
        LUC.Text = XIUndoBase.Count & "/" & XIUndoKey & "/" & XIRedoBase.Count
    End Sub
    ''' <summary>
    ''' Sets one menu check and its matching flag from a slot number. Slots 1 and 5 exclude each
    ''' other, so either one first clears the other whatever CodeActivate is; for example, (5, True)
    ''' unchecks SmallColorSpread and checks SmoothColorMotion. Numbers with no case, such as 100,
    ''' change nothing.
    ''' </summary>
    Private Sub UndoActivateColor(ByVal CodeValues As Integer, ByVal CodeActivate As Boolean)
        On Error Resume Next
        Select Case CodeValues
            Case 1
                SmoothColorMotionToolStripMenuItem.Checked = False : XI_23DS1 = False
                SmallColorSpreadToolStripMenuItem.Checked = CodeActivate : XI_22DS1 = CodeActivate

            Case 5
                SmallColorSpreadToolStripMenuItem.Checked = False : XI_22DS1 = False
                SmoothColorMotionToolStripMenuItem.Checked = CodeActivate : XI_23DS1 = CodeActivate

            Case 6
                ApplicationBackColorToolStripMenuItem.Checked = CodeActivate : XI_20DS1 = CodeActivate
            Case 7
                NewRowHighlightToolStripMenuItem.Checked = CodeActivate : XI_21DS1 = CodeActivate
            Case 8
                NewRatingColorToolStripMenuItem.Checked = CodeActivate : XI_91KH9 = CodeActivate
            Case 9
                NewGridColorToolStripMenuItem.Checked = CodeActivate : XI_74CS2 = CodeActivate
            Case 10
                ThemeAstonToolStripMenuItem.Checked = CodeActivate : XI_32AD5 = CodeActivate
            Case 13
                ThemeCrazyToolStripMenuItem.Checked = CodeActivate : XI_33AD5 = CodeActivate
            Case 17
                ThemeImageToolStripMenuItem.Checked = CodeActivate : XI_31AD5 = CodeActivate
            Case 20
                SetRowIndexUpLightToolStripMenuItem.Checked = CodeActivate : XI_25PO1 = CodeActivate
            Case 21
                ThemeMirandaToolStripMenuItem.Checked = CodeActivate : XI_36AD5 = CodeActivate
        End Select
    End Sub
    ''' <summary>
    ''' Before a new colour theme is applied: turns off the Modify Color toggles and the theme
    ''' extras (Aston, Crazy, Image, Miranda) that lay the design's own colours over a theme, with
    ''' their menu checks, and selects the colour slot ColorIndex.
    ''' </summary>
    Private Sub ResetStreamStyle(ByVal ColorIndex As Integer)
        On Error Resume Next
        ' Slots 1 and 5 are left out, so the spread or motion choice survives a theme change.
        For Each CodeValues As Integer In New Integer() {6, 7, 8, 9, 10, 13, 17, 20, 21}
            UndoActivateColor(CodeValues, False)
        Next
        XI_COLINDEX = ColorIndex
    End Sub
    ''' <summary>
    ''' Disabling the timer reopens the gate in XIUndoCreate.
    ''' </summary>
    Private Sub TmUndoRelease_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmUndoRelease.Tick
        On Error Resume Next
        TmUndoRelease.Enabled = False
    End Sub
    ''' <summary>
    ''' Returns True when another process has this process's name but a different Id. The scan
    ''' covers every process even after a match, pumping messages between each one.
    ''' </summary>
    Private Function CheckAlreadyRunning() As Boolean
        On Error Resume Next
        CheckAlreadyRunning = False
        For Each CheckRunning As Process In Process.GetProcesses
            Application.DoEvents()
            If Process.GetCurrentProcess.ProcessName = CheckRunning.ProcessName And Process.GetCurrentProcess.Id <> CheckRunning.Id Then
                CheckAlreadyRunning = True
            End If
        Next CheckRunning
    End Function
    ''' <summary>
    ''' Closes the application when the primary screen is under 1020 pixels wide or 764 high;
    ''' 1024x768 passes, while 1280x720 fails on height. The form is hidden, the message is shown,
    ''' and End stops the program at once.
    ''' </summary>
    Private Sub XI_CheckWorkingArea()
        Dim XIWidthArea As Integer, XIHeightArea As Integer, XIStringData As String
        Dim XIBooleanValue As Boolean = False
        On Error Resume Next
        XIWidthArea = My.Computer.Screen.Bounds.Width
        XIHeightArea = My.Computer.Screen.Bounds.Height
        Select Case XIWidthArea
            Case Is < 1020 : XIBooleanValue = True
        End Select
        Select Case XIHeightArea
            Case Is < 764 : XIBooleanValue = True
        End Select
        Select Case XIBooleanValue
            Case True
                Me.Visible = False
                XIStringData = MsgBox(ER_46EE1 & vbCrLf & ER_46EE2, MsgBoxStyle.Exclamation, "BrateNor...")
                End
        End Select
    End Sub
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        XIWindowResize()
    End Sub
    ''' <summary>
    ''' The elevation slider's maximum is the preview height less the build panel's top and 22
    ''' pixels, so a preview of 600 with a top of 100 gives 478. Its value, mirrored in XI_33EV8, is
    ''' the panel's current height. XIWindowState 1 is a one-shot flag: the next resize restores the
    ''' opacity to XIOpacity and clears the flag.
    ''' </summary>
    Private Sub XIWindowResize()
        On Error Resume Next
        XI_Elevation.Maximum = pbPreview.Height - plBuild.Top - 22
        XI_Elevation.Value = plBuild.Height : XI_33EV8 = XI_Elevation.Value
        Select Case XIWindowState
            Case 1
                XIWindowState = 0 : My.Application.DoEvents() : Me.Opacity = XIOpacity
        End Select
        Select Case WindowState
            Case FormWindowState.Maximized
            Case FormWindowState.Minimized
            Case FormWindowState.Normal
        End Select
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Const XIRegisterKey As String = "N8111M8166O6666"
        Dim XIResource As String, XISubDir As String, XIAppTitle As String, XIAppSource As String
        Dim XIRegisterApp As Boolean, XIRegisterXI As Boolean, XIRegisterXC As Boolean, XICheckAlready As Boolean
        Dim FontSegoe As Boolean, FontSegoeUI As Boolean
        ' The Fonts folder is found by cutting "System32" off the system directory, so
        ' C:\Windows\System32 becomes C:\Windows\Fonts\.
        XIResource = Strings.Left(Environment.SystemDirectory, Len(Environment.SystemDirectory) - Len("System32")) & "Fonts" & "\"
        FontSegoe = IO.File.Exists(XIResource & "segoe.ttf")
        FontSegoeUI = IO.File.Exists(XIResource & "segoeui.ttf")
        XICheckAlready = CheckAlreadyRunning()
        ' Runs before any other setup, so a screen that is too small ends the program here.
        XI_CheckWorkingArea()
        BeldaNixColor()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        XIAppTitle = "BrateNor"
        XIAppSource = Application.StartupPath & "\" & "BrateNor.exe"
        XISubDir = Application.StartupPath & "\" & "Icons" & "\"
        ' Each file type uses its icon from the Icons folder when that file exists; otherwise the
        ' executable path is passed as the icon source.
        XIRegisterXI = IO.File.Exists(XISubDir & "Templates.ico")
        Select Case XIRegisterXI
            Case False : RegistryClass(XIAppTitle, ".xi", True, XIAppSource)
            Case True : RegistryClass(XIAppTitle, ".xi", True, XISubDir & "Templates.ico")
        End Select
        FileEnvironment(UCase(".xi"))
        XIRegisterXC = IO.File.Exists(XISubDir & "Direct.ico")
        Select Case XIRegisterXC
            Case False : RegistryClass(XIAppTitle, ".xc", True, XIAppSource)
            Case True : RegistryClass(XIAppTitle, ".xc", True, XISubDir & "Direct.ico")
        End Select
        FileEnvironment(UCase(".xc"))
        RegistryVisual()
        ' XIListViewGuide is set up but not placed in a panel; it supplies the version text and
        ' the window resizing used later.
        With XIListViewGuide
            .Name = "XIListViewGuide"
            .XI_GhostPreview = True
            .XI_Registered(XIRegisterKey)
            .XI_ThemesSelect(True, 13)
        End With
        With XIListViewRecent
            .Name = "XIListViewRecent"
            plBralerio.Controls.Add(XIListViewRecent)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
            .Visible = False
        End With
        ' Each list is added so it is set up inside the panel, then removed again. After this
        ' sequence only XIListViewSomething stays in plBralerio.
        plBralerio.Controls.Clear()
        With XIListViewTemplates
            .Name = "XIListViewTemplates"
            plBralerio.Controls.Add(XIListViewTemplates)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
            .Visible = False
        End With
        plBralerio.Controls.Clear()
        With XIListViewFont
            .Name = "XIListViewFont"
            plBralerio.Controls.Add(XIListViewFont)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
            .Visible = False
        End With
        plBralerio.Controls.Clear()
        With XIListViewText
            .Name = "XIListViewText"
            plBralerio.Controls.Add(XIListViewText)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
            .Visible = False
        End With
        plBralerio.Controls.Clear()
        With XIListViewSomething
            .Name = "XIListViewSomething"
            plBralerio.Controls.Add(XIListViewSomething)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
        End With
        With XIListViewSkins
            .Name = "XIListViewSkins"
            plThemes.Controls.Add(XIListViewSkins)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
        End With
        With XIListViewStyle
            .Name = "XIListViewStyle"
            plStyle.Controls.Add(XIListViewStyle)
            .XI_Registered(XIRegisterKey)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
        End With
        With XIListViewBuild
            .Name = "XIListViewBuild"
            plBuild.Controls.Add(XIListViewBuild)
            .XI_Registered("000000000000000")
            .XI_ThemesSelect(True, 2)
            .Dock = DockStyle.Fill
            .XI_Resource(My.Resources.ResourceManager)
        End With
        LIX.Text = XIListViewGuide.XI_VersionNord & " " & "-" & " " & XIListViewGuide.XI_VersionTech & "..."
        ' plBuild stays hidden through start-up, so XIUndoCreate records nothing and the cleared
        ' undo list starts empty.
        plBuild.Visible = False
        XIUndoBase.Clear()
        XI_99XI0 = XIListViewGuide.XI_VersionUpdate
        XI_Acrobatic()
        ' The extension test takes the last three characters in upper case, so "Design.xi" gives
        ' ".XI". A name shorter than three characters is compared whole.
        Select Case Strings.Right(UCase(XI_CoordinateFile), 3)
            Case UCase(".vb"), UCase(".xi"), UCase(".xc")
                ' TmLoad_Tick opens the design once the loading screen has finished, as Open does.
                XIIndependent = False
            Case Else
                ' With no start-up file, XIIndependent True turns off undo and redo and makes
                ' TmLoad_Tick show the templates. Settings are read and applied and default
                ' templates are checked here instead.
                XIIndependent = True
                Application.DoEvents()
                GetNewSettings()
                SetNewSettings()
                CheckDefaultTemplates()
                Application.DoEvents()
        End Select
        Application.DoEvents()
        BeldaNix.Show()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Disabled first so the tick runs once. The start-up file is opened by extension: .vb through
    ''' OpenSubType with XI_TryVisualBasicFile set, and .xi and .xc through XI_LoadTemplates with
    ''' "Templates" or "Direct".
    ''' </summary>
    Private Sub TmLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmLoad.Tick
        TmLoad.Enabled = False
        Cursor.Current = Cursors.Default
        If XIIndependent = True Then ShowTemplates()
        Select Case Strings.Right(UCase(XI_CoordinateFile), 3)
            Case UCase(".vb")
                Application.DoEvents()
                XI_TryVisualBasicFile = True
                OpenSubType(XI_CoordinateFile, "")
                Application.DoEvents()
            Case UCase(".xi")
                Application.DoEvents()
                XI_LoadTemplates(XI_CoordinateFile, "Templates")
                Application.DoEvents()
            Case UCase(".xc")
                Application.DoEvents()
                XI_LoadTemplates(XI_CoordinateFile, "Direct")
                Application.DoEvents()
        End Select
        ' XIWindows toggles between 1 and 2. A stored 1 becomes 2 and maximizes, and a 2 becomes 1
        ' and restores normal size; in both cases XIOpacity is passed to XI_ZeviaResize.
        Select Case XIWindows
            Case 1
                XIWindows = 2 : Application.DoEvents()
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Maximized, True, XIOpacity)
                Application.DoEvents() : Me.Invalidate()
            Case 2
                XIWindows = 1 : Application.DoEvents()
                XIListViewGuide.XI_ZeviaResize(Me, FormWindowState.Normal, True, XIOpacity)
                Application.DoEvents() : Me.Invalidate()
        End Select
        TrayIcon.Icon = My.Resources.XIN16x16
        ' XI_SaveChange is cleared only after the start-up file load above has run.
        XI_SaveChange = False
        TmAcrobatic.Interval = 500
        TmAcrobatic.Enabled = True
        ' In a single-line If every statement after Then belongs to it, so both the 5 s interval
        ' and enabling the timer depend on XI_11OU0.
        If XI_11OU0 = True Then TmOnlineUpdate.Interval = 5000 : TmOnlineUpdate.Enabled = True
    End Sub

End Class
