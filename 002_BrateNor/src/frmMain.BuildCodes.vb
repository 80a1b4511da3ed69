' Records which build codes are checked and which preview areas each change affects, then restarts
' a 300 ms timer so that a burst of changes produces a single refresh. The update tick rebuilds
' only the areas that were flagged, clears the flags and returns focus to the code list. The build
' tick rebuilds every area, restores the selected row of the build list and shows the build panel.
' The rest of the class paints the search controls, searches whichever list its radio button
' selects, applies a palette font, maps a one-digit text box to a row setting, and keeps the red,
' green and blue sliders, their labels and the mixed colour in step.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Build Code Control "

    ''' <summary>
    ''' Receives a code string and its new checked state, stores that state in the field belonging
    ''' to the code, and raises the refresh flags that TmUpdate_Tick later reads. Because of the
    ''' error handler, a failing step is skipped and the rest still runs, so the timer restart at
    ''' the end is still reached.
    ''' </summary>
    Private Sub XISetBuildCode(ByVal BuildCode As String, ByVal CodeChecked As Boolean)

        ' K is set to True and never changes, so the Case K branch at the end matches only when
        ' XI_46ER0 is True.
        Dim K As Boolean = True
        On Error Resume Next

        ' The flags are cleared by the tick once it has run, so when several codes change within
        ' the 300 ms window, every refresh they need reaches the tick.
        Select Case StumbleBassy
            'MUST SET XI STYLE BREAKER BUILD CODES HERE
            Case 1
                ' The "23DS1" code is intercepted only when StumbleBassy is 1; every other code,
                ' and every other StumbleBassy value, goes on to the normal mapping below.
                Select Case BuildCode
                    Case "23DS1"
                        ' When the code is being checked, row 0 of XIListViewSomething is reset
                        ' and a question box is shown. The Exit Sub runs whether the code was
                        ' checked or unchecked, so in this mode XI_23DS1, the flags and the timer
                        ' are all left untouched.
                        Select Case CodeChecked
                            Case True
                                XIListViewSomething.XI_RowCheckSet(0, False, False)
                                Call Stream.XI_Question("XI Style...", Languages.LV_00XI2 & ": Standard Edition...", Languages.LV_00XI3 & "?", "", Languages.LV_01XI4, "")
                        End Select
                        Exit Sub
                End Select
        End Select

        ' Each recognised code copies CodeChecked into its own field and flags the previews that
        ' depend on it. Most codes flag the build preview; a few flag heads, rows or rating
        ' instead. "10UG0" and "73BK8" match but do nothing, and an unrecognised code changes no
        ' field but still reaches the context menu check and the timer restart.
        Select Case BuildCode
            Case "10UG0"
            Case "11AS8" : XI_11AS8 = CodeChecked : XIUpdateBuild = True
            Case "20DS1" : XI_20DS1 = CodeChecked : XIUpdateBuild = True
            Case "21DS1" : XI_21DS1 = CodeChecked : XIUpdateBuild = True
            Case "22DS1" : XI_22DS1 = CodeChecked : XIUpdateBuild = True
            Case "23DS1" : XI_23DS1 = CodeChecked : XIUpdateBuild = True
            Case "24DS1" : XI_24DS1 = CodeChecked : XIUpdateBuild = True
            Case "25DS1" : XI_25DS1 = CodeChecked : XIUpdateBuild = True
            Case "26DS1" : XI_26DS1 = CodeChecked : XIUpdateBuild = True
            Case "27DS1" : XI_27DS1 = CodeChecked : XIUpdateBuild = True
            Case "28DS1" : XI_28DS1 = CodeChecked : XIUpdateBuild = True
            Case "19DS2" : XI_19DS2 = CodeChecked : XIUpdateBuild = True
            Case "41BN5" : XI_41BN5 = CodeChecked : XIUpdateBuild = True
            Case "42BN5" : XI_42BN5 = CodeChecked : XIUpdateBuild = True
            Case "43BN5" : XI_43BN5 = CodeChecked : XIUpdateBuild = True
            Case "71CS2" : XI_71CS2 = CodeChecked : XIUpdateBuild = True
            Case "72CS2" : XI_72CS2 = CodeChecked : XIUpdateBuild = True
            Case "73CS2" : XI_73CS2 = CodeChecked : XIUpdateBuild = True
            Case "74CS2" : XI_74CS2 = CodeChecked : XIUpdateBuild = True
            Case "97GX7" : XI_97GX7 = CodeChecked : XIUpdateBuild = True
            Case "98GX7" : XI_98GX7 = CodeChecked : XIUpdateBuild = True
            Case "41ER0" : XI_41ER0 = CodeChecked : XIUpdateBuild = True
            Case "42ER0" : XI_42ER0 = CodeChecked : XIUpdateBuild = True
            Case "43ER0" : XI_43ER0 = CodeChecked : XIUpdateBuild = True
            Case "44ER0" : XI_44ER0 = CodeChecked : XIUpdateBuild = True
            Case "45ER0" : XI_45ER0 = CodeChecked : XIUpdateBuild = True
            Case "46ER0" : XI_46ER0 = CodeChecked : XIUpdateBuild = True
            Case "22MG1" : XI_22MG1 = CodeChecked : XIUpdateHeads = True
            Case "87YO9" : XI_87YO9 = CodeChecked : XIUpdateRows = True
            Case "88YO9" : XI_88YO9 = CodeChecked : XIUpdateBuild = True
            Case "11AP1" : XI_11AP1 = CodeChecked : XIUpdateBuild = True
            Case "12AP1" : XI_12AP1 = CodeChecked : XIUpdateBuild = True
            Case "52ET3" : XI_52ET3 = CodeChecked : XIUpdateRows = True
            Case "53ET3" : XI_53ET3 = CodeChecked : XIUpdateBuild = True
            Case "73BK8"
            Case "74BK8" : XI_74BK8 = CodeChecked : XIUpdateBuild = True
            ' Each of the four KH9 codes sets two flags, so the next tick rebuilds both the heads
            ' preview and the rating preview.
            Case "87KH9" : XI_87KH9 = CodeChecked : XIUpdateHeads = True : XIUpdateRating = True
            Case "88KH9" : XI_88KH9 = CodeChecked : XIUpdateHeads = True : XIUpdateRating = True
            Case "89KH9" : XI_89KH9 = CodeChecked : XIUpdateHeads = True : XIUpdateRating = True
            Case "91KH9" : XI_91KH9 = CodeChecked : XIUpdateHeads = True : XIUpdateRating = True
            ' Unchecking "36XN8" also resets TGE's text to "6", while checking it leaves TGE as it
            ' is. Either way both the build flag and the heads flag are set.
            Case "36XN8"
                XI_36XN8 = CodeChecked : XIUpdateBuild = True
                Select Case CodeChecked
                    Case False : TGE.Text = "6"
                End Select
                XIUpdateHeads = True
            ' "37XN8" follows the same pattern: unchecking resets TFE to "50", and both the build
            ' flag and the rows flag are raised.
            Case "37XN8"
                XI_37XN8 = CodeChecked : XIUpdateBuild = True
                Select Case CodeChecked
                    Case False : TFE.Text = "50"
                End Select
                XIUpdateRows = True
            Case "31AD5" : XI_31AD5 = CodeChecked : XIUpdateBuild = True
            Case "32AD5" : XI_32AD5 = CodeChecked : XIUpdateBuild = True
            Case "33AD5" : XI_33AD5 = CodeChecked : XIUpdateBuild = True
            Case "34AD5" : XI_34AD5 = CodeChecked : XIUpdateBuild = True
            Case "35AD5" : XI_35AD5 = CodeChecked : XIUpdateBuild = True
            Case "57FT3" : XI_57FT3 = CodeChecked : XIUpdateBuild = True
            Case "58FT3" : XI_58FT3 = CodeChecked : XIUpdateBuild = True
        End Select

        ' plBuild's context menu is recalculated on every call, not just when "46ER0" changes. It
        ' gets ColorMenu while XI_46ER0 is False and no menu while it is True.
        Select Case XI_46ER0
            Case False : plBuild.ContextMenuStrip = ColorMenu
            Case K : plBuild.ContextMenuStrip = Nothing
        End Select

        ' Disabling and then re-enabling the timer restarts its count. For example, calls at 0 ms
        ' and 200 ms produce a single tick at about 500 ms instead of two ticks.
        With TMUpdate
            .Enabled = False
            .Interval = 300
            .Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Stops the timer first so it fires once per restart. It then rebuilds only the flagged
    ''' previews, in the fixed order build, heads, rating, rows.
    ''' </summary>
    Private Sub TmUpdate_Tick(ByVal Sender As Object, ByVal e As EventArgs) Handles TmUpdate.Tick
        On Error Resume Next
        TMUpdate.Enabled = False
        Select Case XIUpdateBuild
            Case True : XIPreviewBuildUpdate()
        End Select
        Select Case XIUpdateHeads
            Case True
                XIPreviewHeadsCreate()
        End Select
        Select Case XIUpdateRating
            Case True
                XIPreviewRatingCreate()
        End Select
        Select Case XIUpdateRows
            Case True
                XIPreviewRowsCreate()
        End Select
        ' Clearing all four flags after the rebuilds means the next burst of code changes starts
        ' with nothing set, so only the areas it flags get rebuilt.
        XIUpdateBuild = False
        XIUpdateHeads = False
        XIUpdateRows = False
        XIUpdateRating = False
        ' The focus-force setting moves from the build list to XIListViewSomething before that
        ' list takes focus, so after a code change the keyboard returns to the code list.
        XIListViewBuild.XI_FocusForce = False
        XIListViewSomething.XI_FocusForce = True
        XIListViewSomething.Focus()
    End Sub

    ''' <summary>
    ''' Single-shot like the update tick, but it ignores the flags and rebuilds all five preview
    ''' parts in the order heads, rows, build, rating, menu.
    ''' </summary>
    Private Sub TmBuild_Tick(ByVal Sender As Object, ByVal e As EventArgs) Handles TmBuild.Tick
        On Error Resume Next
        TMBuild.Enabled = False
        ' The selected row is captured before the rebuild and selected again afterwards. A
        ' captured value of 0 is not restored.
        Dim XISelectedRow As Integer = XIListViewBuild.XI_RowSelected
        XIPreviewHeadsCreate()
        XIPreviewRowsCreate()
        XIPreviewBuildUpdate()
        XIPreviewRatingCreate()
        XIPreviewMenuCreate()
        Select Case XISelectedRow
            Case 0
            Case Else : XIListViewBuild.XI_RowSelect(XISelectedRow, True)
        End Select
        ' Any pending save-change flag on Stream is cleared, and XI_ReleaseBuild is then set,
        ' every time this tick runs.
        Select Case Stream.XI_SaveChange
            Case True : Stream.XI_SaveChange = False
        End Select
        Stream.XI_ReleaseBuild = True
        ' DoEvents runs before and after plBuild is shown so that pending messages, such as
        ' paints, are processed around the change in visibility.
        Select Case plBuild.Visible
            Case False : Application.DoEvents() : plBuild.Visible = True : Application.DoEvents()
        End Select

    End Sub

#End Region

#Region " Panel Paint Handlers "

    ''' <summary>
    ''' Draws a light grey outline. The width uses Width - 1, which keeps the right edge inside the
    ''' panel; the height uses Height + 1, which puts the bottom line past the panel, so only the
    ''' top, left and right edges show.
    ''' </summary>
    Private Sub plBoss_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles plBoss.Paint
        On Error Resume Next
        Dim XIBorder As New Pen(Color.FromArgb(200, 200, 200))
        e.Graphics.DrawRectangle(XIBorder, 0, 0, sender.Width - 1, sender.Height + 1)
        XIBorder.Dispose()
    End Sub

    Private Sub plSearch_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles plSearch.Paint
        On Error Resume Next
        ' The pen is rebuilt from the text box's red, green and blue values with full opacity, so
        ' the frame FolioCase draws matches txtSearch's background colour.
        Dim XIEdge As New Pen(Color.FromArgb(txtSearch.BackColor.R, txtSearch.BackColor.G, txtSearch.BackColor.B))
        XIListViewGuide.FolioCase(sender, e, txtSearch.Left, txtSearch.Top, txtSearch.Width, txtSearch.Height, XIEdge, SSC)
        XIEdge.Dispose()
        Dim XIOrb As New Pen(Color.FromArgb(pbSearch.BackColor.R, pbSearch.BackColor.G, pbSearch.BackColor.B))
        XIOrb.Dispose()
    End Sub

#End Region

#Region " Picture Box Handlers (non-zooming Only) "

    Private Sub pbSearch_MouseLeave(ByVal Sender As Object, ByVal E As EventArgs) Handles pbSearch.MouseLeave
        On Error Resume Next
        Dim X As Object = Sender.BackColor
    End Sub

    Private Sub pbSearch_MouseMove(ByVal Sender As Object, ByVal E As System.Windows.Forms.MouseEventArgs) Handles pbSearch.MouseMove
        On Error Resume Next
        Dim X As Object = Sender.BackColor
    End Sub

    Private Sub pbSearch_Paint(ByVal Sender As Object, ByVal E As System.Windows.Forms.PaintEventArgs) Handles pbSearch.Paint
        On Error Resume Next
        XIListViewGuide.FolioGlobe(Sender, E, plSearch, True, System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal, True)
    End Sub

#End Region

#Region " Picture Box Handlers (zooming Only)"

    ''' <summary>
    ''' With empty text, the click only focuses the search box. Otherwise each radio button is
    ''' tested on its own, and for each checked one the list's current row is saved, row 1 is
    ''' deselected, and XI_PageSearch runs with a list-specific number (2, 4, 2 or 3). A result of 0
    ''' reselects row 1 and then the saved row, 1 marks a match (the code and font lists also open
    ''' their options), and 2 reselects row 1.
    ''' </summary>
    Private Sub pbSearch_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles pbSearch.Click
        On Error Resume Next
        ' dblKnown stays False unless some search returns 1. For example, if rbCode is checked,
        ' row 5 is selected and the search returns 0, rows 1 and 5 are reselected and the
        ' not-found question then appears.
        Dim dblKnown As Boolean = False, dblRow As Integer = 0
        Select Case txtSearch.Text
            Case "" : txtSearch.Focus() : Exit Sub
        End Select
        Select Case rbTheme.Checked
            Case True
                dblRow = XIListViewSkins.XI_RowSelected
                XIListViewSkins.XI_RowSelect(1, False)
                With XIListViewSkins
                    Select Case .XI_PageSearch(txtSearch.Text, 2, 1, False, False, 0)
                        Case 0 : .XI_RowSelect(1, True) : .XI_RowSelect(dblRow, True)
                        Case 1 : dblKnown = True
                        Case 2 : .XI_RowSelect(1, True)
                    End Select
                End With
        End Select
        Select Case rbCode.Checked
            Case True
                dblRow = XIListViewSomething.XI_RowSelected
                XIListViewSomething.XI_RowSelect(1, False)
                With XIListViewSomething
                    Select Case .XI_PageSearch(txtSearch.Text, 4, 1, False, False, 0)
                        Case 0 : .XI_RowSelect(1, True) : .XI_RowSelect(dblRow, True)
                        Case 1 : dblKnown = True : Call ShowBuildOptions()
                        Case 2 : .XI_RowSelect(1, True)
                    End Select
                End With
        End Select
        Select Case rbStyle.Checked
            Case True
                dblRow = XIListViewStyle.XI_RowSelected
                XIListViewStyle.XI_RowSelect(1, False)
                With XIListViewStyle
                    Select Case .XI_PageSearch(txtSearch.Text, 2, 1, False, False, 0)
                        Case 0 : .XI_RowSelect(1, True) : .XI_RowSelect(dblRow, True)
                        Case 1 : dblKnown = True
                        Case 2 : .XI_RowSelect(1, True)
                    End Select
                End With
        End Select
        Select Case rbFont.Checked
            Case True
                dblRow = XIListViewFont.XI_RowSelected
                XIListViewFont.XI_RowSelect(1, False)

                With XIListViewFont
                    Select Case .XI_PageSearch(txtSearch.Text, 3, 1, False, False, 0)
                        Case 0 : .XI_RowSelect(1, True) : .XI_RowSelect(dblRow, True)
                        Case 1 : dblKnown = True : Call ShowFontOptions()
                        Case 2 : .XI_RowSelect(1, True)
                    End Select
                End With
        End Select
        Select Case dblKnown
            Case False : Call Stream.XI_Question("XI Search...", Languages.LV_05XI1, txtSearch.Text, "", Languages.LV_01XI4, "") : txtSearch.Focus()
        End Select
    End Sub


#End Region

#Region " Palette Font "

    ''' <summary>
    ''' Only when UseFont is True is the name stored in XI_14FO1 and the heads and colour previews
    ''' rebuilt; when it is False the call does nothing.
    ''' </summary>
    Private Sub SetFont(ByVal NewFontName As String, ByVal UseFont As Boolean)
        On Error Resume Next
        Select Case UseFont
            Case True : XI_14FO1 = NewFontName : XIPreviewHeadsCreate() : XIPreviewColors()
        End Select
    End Sub
#End Region

#Region " TLM Handlers "

    ''' <summary>
    ''' Only the single characters "0" through "9" are acted on. Empty text, letters or "10" leave
    ''' XI_01IM1 and the rows preview unchanged. "0" assigns a literal zero, while the other digits
    ''' assign the text, which is converted implicitly. Focus is kept on TLM in every case.
    ''' </summary>
    Private Sub TLM_TextChanged(ByVal Sender As Object, ByVal E As EventArgs) Handles TLM.TextChanged
        On Error Resume Next
        Select Case TLM.Text
            Case "0" : XI_01IM1 = 0 : XIPreviewRowsCreate()
            Case "1" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "2" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "3" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "4" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "5" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "6" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "7" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "8" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
            Case "9" : XI_01IM1 = TLM.Text : XIPreviewRowsCreate()
        End Select
        TLM.Focus()

    End Sub

#End Region

#Region " Color Dialog Tabs "

    ''' <summary>
    ''' Does nothing while plBuild is hidden. SetHex stores the colour from before the dialog as "R,
    ''' G, B" text so the undo entry can record the old value.
    ''' </summary>
    Private Sub ShowCustomColors()
        On Error Resume Next
        Select Case plBuild.Visible
            Case False : Exit Sub
        End Select
        Dim SetRed As Integer, SetGreen As Integer, SetBlue As Integer, SetHex As String = COL_MIX.BackColor.R & ", " & COL_MIX.BackColor.G & ", " & COL_MIX.BackColor.B
        Dim cc As ColorDialog = dlgCustomColors
        cc.Color = COL_MIX.BackColor
        cc.ShowDialog()
        ' If the dialog returns the colour COL_MIX already has, nothing is updated and no undo
        ' entry is made.
        Select Case cc.Color
            Case COL_MIX.BackColor
            Case Else
                COL_MIX.BackColor = cc.Color

                cc = Nothing

                SetRed = COL_MIX.BackColor.R
                SetGreen = COL_MIX.BackColor.G
                SetBlue = COL_MIX.BackColor.B

                ' Each channel is clamped into its slider's Minimum to Maximum range before being
                ' assigned to Value. For example, if COL_RED.Minimum were 10, a red value of 3
                ' would become 10.
                Select Case SetRed
                    Case Is < COL_RED.Minimum : SetRed = COL_RED.Minimum
                    Case Is > COL_RED.Maximum : SetRed = COL_RED.Maximum
                End Select
                Select Case SetGreen
                    Case Is < COL_GREEN.Minimum : SetGreen = COL_GREEN.Minimum
                    Case Is > COL_GREEN.Maximum : SetGreen = COL_GREEN.Maximum
                End Select
                Select Case SetBlue
                    Case Is < COL_BLUE.Minimum : SetBlue = COL_BLUE.Minimum
                    Case Is > COL_BLUE.Maximum : SetBlue = COL_BLUE.Maximum
                End Select

                ' The values pass through the labels and back into the sliders as text, so labels
                ' and sliders show the same numbers. COL_MIX is then rebuilt from the slider
                ' values, so it reflects any clamping.
                LAB_RED.Text = SetRed
                LAB_GREEN.Text = SetGreen
                LAB_BLUE.Text = SetBlue

                COL_RED.Value = LAB_RED.Text
                COL_GREEN.Value = LAB_GREEN.Text
                COL_BLUE.Value = LAB_BLUE.Text
                COL_MIX.BackColor = Color.FromArgb(COL_RED.Value, COL_GREEN.Value, COL_BLUE.Value)

                Call XI_ColorPlate()
                ' The undo entry records the old and new colours as "R, G, B" text along with the
                ' current XI_COLINDEX.
                XIUndoCreate("CustomColors", SetHex, COL_MIX.BackColor.R & ", " & COL_MIX.BackColor.G & ", " & COL_MIX.BackColor.B, XI_COLINDEX)

        End Select
    End Sub

    ''' <summary>
    ''' Resets the colour index to 1 and shows "1." in LMM. It then loads the first custom swatch
    ''' into the sliders and labels using the same clamping as ShowCustomColors, and enables
    ''' drag-and-drop on the mixer and the swatch controls.
    ''' </summary>
    Public Sub SetColorDialog()
        On Error Resume Next
        XI_COLINDEX = 1 : LMM.Text = XI_COLINDEX & "."
        Dim SetRed As Integer, SetGreen As Integer, SetBlue As Integer

        SetRed = COL_CUSTOM01A.BackColor.R
        SetGreen = COL_CUSTOM01A.BackColor.G
        SetBlue = COL_CUSTOM01A.BackColor.B

        Select Case SetRed
            Case Is < COL_RED.Minimum : SetRed = COL_RED.Minimum
            Case Is > COL_RED.Maximum : SetRed = COL_RED.Maximum
        End Select
        Select Case SetGreen
            Case Is < COL_GREEN.Minimum : SetGreen = COL_GREEN.Minimum
            Case Is > COL_GREEN.Maximum : SetGreen = COL_GREEN.Maximum
        End Select
        Select Case SetBlue
            Case Is < COL_BLUE.Minimum : SetBlue = COL_BLUE.Minimum
            Case Is > COL_BLUE.Maximum : SetBlue = COL_BLUE.Maximum
        End Select

        LAB_RED.Text = SetRed
        LAB_GREEN.Text = SetGreen
        LAB_BLUE.Text = SetBlue

        COL_RED.Value = LAB_RED.Text
        COL_GREEN.Value = LAB_GREEN.Text
        COL_BLUE.Value = LAB_BLUE.Text

        ' COL_MIX takes the swatch colour directly rather than being rebuilt from the sliders,
        ' unlike the flow in ShowCustomColors.
        COL_MIX.BackColor = COL_CUSTOM01A.BackColor

        ' AllowDrop lets the mixer and each swatch below receive DragEnter and DragDrop events.
        COL_MIX.AllowDrop = True


        COL_CUSTOM01A.AllowDrop = True
        COL_CUSTOM02A.AllowDrop = True
        COL_CUSTOM03A.AllowDrop = True
        COL_CUSTOM04A.AllowDrop = True
        COL_CUSTOM05A.AllowDrop = True
        COL_CUSTOM06A.AllowDrop = True
        COL_CUSTOM07A.AllowDrop = True
        COL_CUSTOM08A.AllowDrop = True
        COL_CUSTOM09A.AllowDrop = True
        COL_CUSTOM10A.AllowDrop = True

        COL_ASTON01A.AllowDrop = True
        COL_ASTON02A.AllowDrop = True
        COL_ASTON03A.AllowDrop = True

        COL_CRAZY01A.AllowDrop = True
        COL_CRAZY02A.AllowDrop = True
        COL_CRAZY03A.AllowDrop = True
        COL_CRAZY04A.AllowDrop = True

        COL_IMAGE01A.AllowDrop = True
        COL_IMAGE02A.AllowDrop = True
        COL_IMAGE03A.AllowDrop = True


        COL_MIRANDA01A.AllowDrop = True



    End Sub

#End Region

End Class
