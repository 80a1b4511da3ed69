Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the slot of a swatch in GetColorFrom's numbering: COL_CUSTOM01A to 09A are 1 to 9,
    ''' Aston 10 to 12, Crazy 13 to 16, Image 17 to 19, COL_CUSTOM10A 20 and Miranda 21. Any other
    ''' control gives 0.
    ''' </summary>
    Private Function GetColorIndex(ByVal Swatch As Object) As Integer
        On Error Resume Next
        Select Case Swatch.Name
            Case "COL_CUSTOM01A" : Return 1
            Case "COL_CUSTOM02A" : Return 2
            Case "COL_CUSTOM03A" : Return 3
            Case "COL_CUSTOM04A" : Return 4
            Case "COL_CUSTOM05A" : Return 5
            Case "COL_CUSTOM06A" : Return 6
            Case "COL_CUSTOM07A" : Return 7
            Case "COL_CUSTOM08A" : Return 8
            Case "COL_CUSTOM09A" : Return 9
            Case "COL_ASTON01A" : Return 10
            Case "COL_ASTON02A" : Return 11
            Case "COL_ASTON03A" : Return 12
            Case "COL_CRAZY01A" : Return 13
            Case "COL_CRAZY02A" : Return 14
            Case "COL_CRAZY03A" : Return 15
            Case "COL_CRAZY04A" : Return 16
            Case "COL_IMAGE01A" : Return 17
            Case "COL_IMAGE02A" : Return 18
            Case "COL_IMAGE03A" : Return 19
            Case "COL_CUSTOM10A" : Return 20
            Case "COL_MIRANDA01A" : Return 21
        End Select
        Return 0
    End Function

    ''' <summary>
    ''' Same steps as COL_IMAGE02A_MouseDown, for the slot of the swatch clicked. A theme's swatch
    ''' switches its theme on, and COL_CUSTOM06A to 09A their Modify Color toggle, without a
    ''' separate toggle entry in the undo history.
    ''' </summary>
    Private Sub COL_Swatch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COL_CUSTOM01A.MouseDown, COL_CUSTOM02A.MouseDown, COL_CUSTOM03A.MouseDown, COL_CUSTOM04A.MouseDown, COL_CUSTOM05A.MouseDown, COL_CUSTOM06A.MouseDown, COL_CUSTOM07A.MouseDown, COL_CUSTOM08A.MouseDown, COL_CUSTOM09A.MouseDown, COL_CUSTOM10A.MouseDown, COL_ASTON01A.MouseDown, COL_ASTON02A.MouseDown, COL_ASTON03A.MouseDown, COL_CRAZY01A.MouseDown, COL_CRAZY02A.MouseDown, COL_CRAZY03A.MouseDown, COL_CRAZY04A.MouseDown, COL_IMAGE01A.MouseDown, COL_MIRANDA01A.MouseDown
        On Error Resume Next
        ' GetColorIndex runs once per click, and the result serves as both the same-slot check and
        ' the new selection. For example, COL_ASTON02A gives 11.
        Dim SwatchIndex As Integer = GetColorIndex(sender)

        ' Case SwatchIndex compares the current selection with the sender's slot. So a control
        ' that maps to 0, clicked while nothing is selected (XI_COLINDEX 0), counts as already
        ' active and skips the undo entry.
        Select Case XI_COLINDEX
            Case SwatchIndex
            Case Else
                Dim LO_Usage As String
                ' A theme swatch turns on its group through the group's first slot: COL_ASTON03A
                ' (12) passes 10, and COL_CRAZY04A (16) passes 13. Slots 6 to 9 pass themselves.
                ' Slots 1 to 5 and 20 switch nothing on here.
                Select Case SwatchIndex
                    Case 6 To 9 : UndoActivateColor(SwatchIndex, True)
                    Case 10 To 12 : UndoActivateColor(10, True)
                    Case 13 To 16 : UndoActivateColor(13, True)
                    Case 17 To 19 : UndoActivateColor(17, True)
                    Case 21 : UndoActivateColor(21, True)
                End Select

                ' XI_COLINDEX is set before GetColorFrom is read. So LO_Usage holds the new slot's
                ' stored value from before the trackbars and XI_ColorPlate change anything.
                XI_COLINDEX = SwatchIndex
                LMM.Text = CStr(XI_COLINDEX) & "."
                LO_Usage = GetColorFrom(XI_COLINDEX)

                COL_RED.Value = sender.BackColor.R
                COL_GREEN.Value = sender.BackColor.G
                COL_BLUE.Value = sender.BackColor.B
                LAB_RED.Text = COL_RED.Value
                LAB_GREEN.Text = COL_GREEN.Value
                LAB_BLUE.Text = COL_BLUE.Value
                COL_MIX.BackColor = sender.BackColor

                XI_ColorPlate()

                XIUndoCreate("DisableColor", LO_Usage, GetColorFrom(XI_COLINDEX), XI_COLINDEX)

        End Select

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Right
                Exit Sub
            Case Else
        End Select

        ' sender is an Object, so DoDragDrop is late-bound and starts from whichever swatch was
        ' clicked, with that control as the drag data.
        XI_DragCheckName = sender.Name
        sender.DoDragDrop(sender, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Same steps as COL_IMAGE03A_DragDrop, for the slot of the swatch dropped on.
    ''' </summary>
    Private Sub COL_Swatch_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM02A.DragDrop, COL_CUSTOM03A.DragDrop, COL_CUSTOM04A.DragDrop, COL_CUSTOM05A.DragDrop, COL_CUSTOM06A.DragDrop, COL_CUSTOM07A.DragDrop, COL_CUSTOM08A.DragDrop, COL_CUSTOM09A.DragDrop, COL_CUSTOM10A.DragDrop, COL_ASTON01A.DragDrop, COL_ASTON02A.DragDrop, COL_ASTON03A.DragDrop, COL_CRAZY01A.DragDrop, COL_CRAZY02A.DragDrop, COL_CRAZY03A.DragDrop, COL_CRAZY04A.DragDrop, COL_IMAGE01A.DragDrop, COL_IMAGE02A.DragDrop, COL_MIRANDA01A.DragDrop
        ' COL_CUSTOM01A is in none of the DragDrop, DragEnter or DragOver lists. It can start a
        ' drag, but it never writes a payload and never takes a dropped color.
        On Error Resume Next
        Dim LO_Usage As String
        ' The target's own slot is used both for the undo entry and as UpdatePlate's target slot.
        ' XI_COLINDEX is passed alongside unchanged, so a drop doesn't move the selection. For
        ' example, a drop on COL_CRAZY02A uses 14.
        Dim SwatchIndex As Integer = GetColorIndex(sender)

        LO_Usage = e.Data.GetData("XIColor", False)

        If e.Data.GetDataPresent("XIColor") = True Then
            ' Each of parts 0 to 2 goes through CInt and then into FromArgb, and the trailing
            ' source name is dropped. "12, 200, 34, COL_ASTON01A" colors the target 12, 200, 34.
            Dim XI_COLOR() As String = Split(LO_Usage, ", ")
            XIUndoCreate("CustomColors", sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B, XI_COLOR(0) & ", " & XI_COLOR(1) & ", " & XI_COLOR(2), SwatchIndex)

            sender.BackColor = System.Drawing.Color.FromArgb(CInt(XI_COLOR(0)), CInt(XI_COLOR(1)), CInt(XI_COLOR(2)))

            UpdatePlate(XI_COLOR(0), XI_COLOR(1), XI_COLOR(2), SwatchIndex, XI_COLINDEX)
        End If
        ' Only the target's BackColor was changed above. The swatch the drag came from keeps its
        ' color.
        e.Effect = DragDropEffects.None
    End Sub

    Private Sub COL_Swatch_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM02A.DragEnter, COL_CUSTOM03A.DragEnter, COL_CUSTOM04A.DragEnter, COL_CUSTOM05A.DragEnter, COL_CUSTOM06A.DragEnter, COL_CUSTOM07A.DragEnter, COL_CUSTOM08A.DragEnter, COL_CUSTOM09A.DragEnter, COL_CUSTOM10A.DragEnter, COL_ASTON01A.DragEnter, COL_ASTON02A.DragEnter, COL_ASTON03A.DragEnter, COL_CRAZY01A.DragEnter, COL_CRAZY02A.DragEnter, COL_CRAZY03A.DragEnter, COL_CRAZY04A.DragEnter, COL_IMAGE01A.DragEnter, COL_IMAGE02A.DragEnter, COL_MIRANDA01A.DragEnter
        On Error Resume Next
        Dim LO_Usage As String

        ' Only the swatch the drag started from writes the payload, "R, G, B, sourceName".
        Select Case XI_DragCheckName
            ' The drag begins over the source swatch, so its DragEnter fires first and writes the
            ' payload. The same data object then carries it to every other swatch the pointer
            ' enters, whose DragEnter exits here.
            Case sender.Name
            Case Else
                Exit Sub
        End Select
        LO_Usage = sender.BackColor.R & ", " & sender.BackColor.G & ", " & sender.BackColor.B & ", " & XI_DragCheckName
        e.Data.SetData("XIColor", False, LO_Usage)
    End Sub

    Private Sub COL_Swatch_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles COL_CUSTOM02A.DragOver, COL_CUSTOM03A.DragOver, COL_CUSTOM04A.DragOver, COL_CUSTOM05A.DragOver, COL_CUSTOM06A.DragOver, COL_CUSTOM07A.DragOver, COL_CUSTOM08A.DragOver, COL_CUSTOM09A.DragOver, COL_CUSTOM10A.DragOver, COL_ASTON01A.DragOver, COL_ASTON02A.DragOver, COL_ASTON03A.DragOver, COL_CRAZY01A.DragOver, COL_CRAZY02A.DragOver, COL_CRAZY03A.DragOver, COL_CRAZY04A.DragOver, COL_IMAGE01A.DragOver, COL_MIRANDA01A.DragOver
        On Error Resume Next
        ' COL_IMAGE02A and COL_IMAGE03A are missing from this list because their own DragOver
        ' handlers do the same check.
        If e.Data.GetDataPresent("XIColor") = True Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    Private Sub ThemeMirandaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeMirandaToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        ' Slot 21 is read before the toggle, so the undo entry keeps its earlier value. Switching
        ' off clears the selection to 0 and records EnableColor. Switching on selects 21, sets
        ' XI_36AD5 and records DisableColor.
        LO_Usage = GetColorFrom(21)
        VN_Usage = ""
        Select Case ThemeMirandaToolStripMenuItem.Checked
            Case True

                ThemeMirandaToolStripMenuItem.Checked = False

                XI_36AD5 = False

                XI_COLINDEX = 0
                VN_Usage = "EnableColor"
            Case False

                ThemeMirandaToolStripMenuItem.Checked = True
                XI_36AD5 = True
                XI_COLINDEX = 21
                VN_Usage = "DisableColor"

        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(21), 21)
        XI_ColorPlate()
        XIPreviewBuildUpdate()
    End Sub

    ''' <summary>
    ''' Small Color Spread (undo code 1) and Smooth Color Motion (undo code 5) turn each other off
    ''' through UndoActivateColor. They are no colour slots, so the swatches keep their colours.
    ''' </summary>
    Private Sub SmallColorSpreadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallColorSpreadToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        ' Unlike the theme toggles, this changes neither XI_COLINDEX nor the plate. Only
        ' UndoActivateColor flips the state, and the undo entry is recorded under code 1 with the
        ' values read before and after.
        LO_Usage = GetColorFrom(1)
        VN_Usage = ""
        Select Case SmallColorSpreadToolStripMenuItem.Checked
            Case True
                ' The menu check is read before UndoActivateColor runs, so a checked item takes
                ' this branch and is switched off.
                UndoActivateColor(1, False)
                VN_Usage = "EnableColor"
            Case False
                UndoActivateColor(1, True)
                VN_Usage = "DisableColor"
        End Select

        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(1), 1)
        XIPreviewBuildUpdate()
    End Sub
    Private Sub SmoothColorMotionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmoothColorMotionToolStripMenuItem.Click
        On Error Resume Next
        Dim LO_Usage As String
        Dim VN_Usage As String
        LO_Usage = GetColorFrom(5)
        VN_Usage = ""
        Select Case SmoothColorMotionToolStripMenuItem.Checked
            Case True
                UndoActivateColor(5, False)
                VN_Usage = "EnableColor"
            Case False
                ' XISetBuildCode turns 23DS1 on, or leaves it off where the licence bars it, and
                ' then nothing changes here.
                XISetBuildCode("23DS1", True)
                ' A False XI_23DS1 after the request ends the click before UndoActivateColor and
                ' XIUndoCreate. No undo entry or preview update happens.
                Select Case XI_23DS1
                    Case False : Exit Sub
                End Select
                UndoActivateColor(5, True)
                VN_Usage = "DisableColor"
        End Select

        ' Only the two completed branches reach here: EnableColor when switching off and
        ' DisableColor when switching on, each under code 5.
        XIUndoCreate(VN_Usage, LO_Usage, GetColorFrom(5), 5)
        XIPreviewBuildUpdate()
    End Sub

    Private Sub UseUndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseUndoToolStripMenuItem.Click
        On Error Resume Next
        XIUndoUsing(0)
    End Sub
    Private Sub UseRedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseRedoToolStripMenuItem.Click
        On Error Resume Next
        XIRedoUsing()
    End Sub
    Private Sub CustomColorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomColorsToolStripMenuItem.Click
        On Error Resume Next
        ShowCustomColors()
    End Sub

    Private Sub pbColors_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles pbColors.Paint
        On Error Resume Next
        ' Drawing happens in Paint with the event's Graphics, so the pattern is redrawn whenever
        ' pbColors repaints. Pens.WhiteSmoke is a shared system pen and must not be disposed.
        XIListViewGuide.BodyWave(sender, e, 45, Pens.WhiteSmoke, 8, True, True)
    End Sub

End Class
