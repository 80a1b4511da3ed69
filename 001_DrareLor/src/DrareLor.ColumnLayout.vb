' Lays out the control's bottom bar, finds the column under the mouse, works out column spans, and
' paints the header and item panels. The Check routines act only when XIThemesAssistent is "A".
' They show, hide and place the page and info panels from the control's width and the disable
' flags. XIMouseSensitive walks the tab-separated column records in ColumnColl and stores the hit
' column's index, left edge and widths in shared fields. With dynamic resize on, it gets each
' column's left edge and span from XIGlobalDynamic, which also sets the margin fields read by
' later drawing. Both Paint handlers draw only when the three assistant-state strings match, then
' hand off to DrawHeads or DrawRows.
#Region "Imports"
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Drawing.Drawing2D
Imports System.Resources
#End Region

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region "Declarations"
#End Region

    ''' <summary>
    ''' Below 120 px the page panel is hidden whatever XI_PagesDisable says. Otherwise its
    ''' visibility is the inverse of XI_PagesDisable. Visible is only assigned when it differs from
    ''' the target state.
    ''' </summary>
    Private Sub CheckPagesControl()
        ' On Error Resume Next runs in every routine here, so a failing statement is skipped and
        ' the next one runs.
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case Me.Width
            Case Is < 120
                Select Case BralerioPage.Visible
                    Case True : BralerioPage.Visible = False
                End Select : Exit Sub
            Case Else
                Select Case XI_PagesDisable
                    Case False
                        Select Case BralerioPage.Visible
                            Case False : BralerioPage.Visible = True
                        End Select : Exit Sub
                    Case True
                        Select Case BralerioPage.Visible
                            Case True : BralerioPage.Visible = False
                        End Select : Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Works like CheckPagesControl with a 375 px threshold, for the four info panels. Only A's
    ''' visibility is tested, so B, C and D are resynced only when A itself is out of step.
    ''' </summary>
    Private Sub CheckInfoControl()
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case Me.Width
            Case Is < 375
                Select Case BralerioConInoA.Visible
                    Case True : BralerioConInoA.Visible = False : BralerioConInoB.Visible = False : BralerioConInoD.Visible = False : BralerioConInoC.Visible = False
                End Select : Exit Sub
            Case Else
                Select Case XI_InfoDisable
                    Case False
                        Select Case BralerioConInoA.Visible
                            Case False : BralerioConInoA.Visible = True : BralerioConInoB.Visible = True : BralerioConInoD.Visible = True : BralerioConInoC.Visible = True
                        End Select : Exit Sub
                    Case True
                        Select Case BralerioConInoA.Visible
                            Case True : BralerioConInoA.Visible = False : BralerioConInoB.Visible = False : BralerioConInoD.Visible = False : BralerioConInoC.Visible = False
                        End Select : Exit Sub
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' A disabled board is collapsed to height 0 as well as hidden. Enabling restores a fixed
    ''' height of 40 px, not any earlier height.
    ''' </summary>
    Private Sub CheckBoardControl()
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case XI_ControlsDisable
            Case False : BralerioControl.Height = 40 : BralerioControl.Visible = True : Exit Sub
            Case True : BralerioControl.Height = 0 : BralerioControl.Visible = False : Exit Sub
        End Select
    End Sub

    Private Sub CheckFlagControls()
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        ' When the controls are disabled, the board is only collapsed and none of the panels are
        ' repositioned.
        Select Case XI_ControlsDisable
            Case True : CheckBoardControl() : Exit Sub
        End Select
        Dim XILocation As Integer
        ' Assigning the Double result of / to an Integer rounds to nearest even, so a page width
        ' of 101 gives 50 (from 50.5).
        XILocation = BralerioPage.Width / 2
        ' Centres the page panel in the board: board width 400 and page width 100 give Left = 200
        ' - 50 = 150.
        BralerioPage.Left = (BralerioControl.Width / 2) - XILocation
        ' A and B are pinned to the left with a 5 px gap. D sits 1 px inside the right edge and C
        ' sits 5 px to D's left. For example, board 400 and D width 60 give D.Left 339; C width 50
        ' then gives C.Left 284.
        BralerioConInoA.Left = 0
        BralerioConInoB.Left = 0 + BralerioConInoA.Width + 5
        BralerioConInoD.Left = BralerioControl.Width - BralerioConInoD.Width - 1
        BralerioConInoC.Left = BralerioConInoD.Left - BralerioConInoC.Width - 5
        ' Visibility is checked after positioning, so panels hidden for a narrow width still get
        ' up-to-date positions.
        CheckPagesControl() : CheckInfoControl()
    End Sub

    ''' <summary>
    ''' Splits one row record on "-{XIG}-" and returns "0" by default. It returns "1" when field 4
    ''' is "1" or "2" and the column is 1. It returns "2" when field 5 is not "{NRIM}" and field 6
    ''' matches the column, and "3" likewise for fields 7 and 8. Later tests overwrite earlier ones,
    ''' so "3" beats "2", which beats "1". The return type is Object.
    ''' </summary>
    Private Function XIActiveCommand(ByVal XIHeadIndex As Integer, ByVal XIRowIndex As Integer)
        On Error Resume Next
        Dim XI_TempString() As String
        XIActiveCommand = "0"
        XI_TempString = Split(RowColl.Item(XIRowIndex), "-{XIG}-")
        Select Case XI_TempString(4)
            ' Select Case 1 with Case XIHeadIndex is a compact test for XIHeadIndex = 1.
            Case "1" : Select Case 1 : Case XIHeadIndex : XIActiveCommand = "1" : End Select
            Case "2" : Select Case 1 : Case XIHeadIndex : XIActiveCommand = "1" : End Select
        End Select
        Select Case XI_TempString(5)
            Case "{NRIM}"
            Case Else : Select Case XI_TempString(6)
                    Case XIHeadIndex : XIActiveCommand = "2"
                End Select
        End Select
        Select Case XI_TempString(7)
            Case "{NRIC}"
            Case Else : Select Case XI_TempString(8)
                    Case XIHeadIndex : XIActiveCommand = "3"
                End Select
        End Select
    End Function

    ''' <summary>
    ''' With a single column, the whole items width less the edit margin is that column. Without
    ''' dynamic resize, a further 17 px is taken off. The method then exits with column 1 selected,
    ''' so e.X is never examined.
    ''' </summary>
    Private Sub XIMouseSensitive(ByVal sender As System.Object, ByVal e As MouseEventArgs, Optional ByVal HeadIndex As Integer = 0)
        On Error Resume Next
        Dim RowIndex As Integer = 0
        Dim TempIndex As Integer = 0
        Select Case ColumnColl.Count
            Case Is = 1 : XI_HeadSelected = 1 : HeadMouseMoveIndex = 1 : HeadMouseMoveLeft = 0
                Select Case XI_DynamicResize
                    Case False : HeadMouseMoveWidth = BralerioItems.Width - XI_EditMarginWidth - 17 : HeadMouseFrameWidth = BralerioItems.Width - XI_EditMarginWidth - 17
                    Case True : HeadMouseMoveWidth = BralerioItems.Width - XI_EditMarginWidth : HeadMouseFrameWidth = BralerioItems.Width - XI_EditMarginWidth
                End Select : XI_RowColumnIndex = 1 : Exit Sub
            Case Else
        End Select
        Dim XITemp As String
        ' The loop uses only its count: RowIndex drives 1-based Item lookups, and records whose
        ' field 1 is empty are skipped.
        For Each XITemp In ColumnColl
            RowIndex += 1 : XI_XITechnic = Split(ColumnColl.Item(RowIndex), vbTab)
            Select Case XI_XITechnic(1)
                Case ""
                Case Else
                    Select Case XI_DynamicResize
                        Case False
                            ' Fixed layout: left is field 1 and span is field 2 minus field 10.
                            XI_DynamicZero = Val(XI_XITechnic(1)) : XI_DynamicFlow = (Val(XI_XITechnic(2)) - Val(XI_XITechnic(10)))
                        Case True
                            XIGlobalDynamic(XI_XITechnic(1), XI_XITechnic(2), XI_XITechnic(10), XI_XITechnic(11), RowIndex)
                    End Select : TempIndex = TempIndex + XI_DynamicFlow
                    Select Case e.X
                        Case XI_DynamicZero To TempIndex
                            ' Field 0 of the matched record becomes both the selected head and the
                            ' hover index.
                            XI_HeadSelected = XI_XITechnic(0) : HeadMouseMoveIndex = XI_XITechnic(0) : HeadMouseMoveLeft = XI_DynamicZero
                            Select Case XI_DynamicResize
                                Case False
                                    Select Case RowIndex
                                        Case XIHeadsCount
                                            ' For the last column, a header margin (field 10) that
                                            ' starts with "-" makes the move width field 13 + 8
                                            ' instead of field 13 - 2.
                                            Select Case Strings.Left(XI_XITechnic(10), 1)
                                                Case "-"
                                                    HeadMouseMoveWidth = (Val(XI_XITechnic(13)) + 8) : HeadMouseFrameWidth = XI_DynamicFlow
                                                Case Else
                                                    HeadMouseMoveWidth = (Val(XI_XITechnic(13)) - 2) : HeadMouseFrameWidth = XI_DynamicFlow
                                            End Select
                                        Case Else
                                            HeadMouseMoveWidth = (Val(XI_XITechnic(13)) - 2) : HeadMouseFrameWidth = XI_DynamicFlow
                                    End Select
                                Case True
                                    HeadMouseMoveWidth = XI_DynamicFlow - XI_EditMarginWidth : HeadMouseFrameWidth = XI_DynamicFlow
                            End Select
                    End Select
            End Select
            ' A nonzero HeadIndex stops the scan right after that record, so records after it are
            ' never hit-tested.
            Select Case HeadIndex
                Case 0
                Case Else
                    Select Case RowIndex
                        Case HeadIndex : Exit Sub
                    End Select
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Copies the hover index set by XIMouseSensitive, so it must run after that method has
    ''' processed the mouse position.
    ''' </summary>
    Private Sub XI_RowColumnClick()
        On Error Resume Next
        XI_RowColumnIndex = HeadMouseMoveIndex
    End Sub

    ''' <summary>
    ''' Fills XI_DynamicZero (left) and XI_DynamicFlow (span) for one column from the width of the
    ''' items panel. With zero or one head, and for the last head, the column is right-aligned: left
    ''' = panel width - width. Other columns are fitted against the next column (T1) and the last
    ''' column (T2).
    ''' </summary>
    Private Sub XIGlobalDynamic(ByVal XILeft As Integer, ByVal XIWidth As Integer, ByVal XIHeadMargin As Integer, ByVal XIRowMargin As Integer, ByVal XIHeadIndex As Integer)
        On Error Resume Next
        XI_DynamicZero = 0 : XI_DynamicFlow = 0 : XI_ImageMarginWidth = 0
        Select Case XI_RoundRows
            Case True : XI_EditMarginWidth = 17
            Case Else : XI_EditMarginWidth = 10
        End Select
        Select Case XIHeadsCount
            Case Is = 0
                XI_DynamicZero = (Val(BralerioItems.Width) - XIWidth)
                XI_DynamicFlow = XIWidth
            Case Is = 1
                XI_DynamicZero = (Val(BralerioItems.Width) - XIWidth)
                XI_DynamicFlow = XIWidth
            Case Else
                Select Case XIHeadIndex
                    Case XIHeadsCount
                        XI_DynamicZero = (Val(BralerioItems.Width) - XIWidth)
                        XI_DynamicFlow = XIWidth
                    Case Else
                        Dim T1(), T2() As String, T3, T4 As Integer
                        T1 = Nothing : T2 = Nothing
                        T1 = Split(ColumnColl.Item(XIHeadIndex + 1), vbTab)
                        T2 = Split(ColumnColl.Item(XIHeadsCount), vbTab)
                        ' T4 is the next column's left edge minus this column's width. It is
                        ' reused below to size the penultimate column.
                        T3 = Val(BralerioItems.Width) : T4 = (Val(T1(1)) - XIWidth)
                        Select Case Val(T1(2))
                            ' If the next column is wider than this one, or narrower than this
                            ' one's left edge, the width becomes the gap up to the next column's
                            ' left edge.
                            Case Is > XIWidth : XIWidth = (Val(T1(1)) - XILeft)
                            Case Is < XILeft : XIWidth = (Val(T1(1)) - XILeft)
                        End Select
                        Select Case XIHeadIndex
                            Case XIHeadsCount : XILeft = BralerioItems.Width - XIWidth
                        End Select
                        Select Case XIHeadIndex
                            Case XIHeadsCount - 1
                                ' For example, panel 500, next left 300, this width 120 and next
                                ' width 150 give T4 = 180, so the width becomes 500 - 180 - 150 =
                                ' 170.
                                XIWidth = Val(T3) - Val(T4) - Val(T1(2))
                            Case Else
                                ' Any other column whose right end passes the panel width minus
                                ' the last column's width is shrunk the same way, using the last
                                ' column's width.
                                Select Case (Val(T3) - Val(T2(2)))
                                    Case Is < (XILeft + XIWidth) : XIWidth = Val(T3) - Val(T4) - Val(T2(2))
                                End Select
                        End Select
                        ' The width is clamped up to XI_DrawMinWidth before the overflow tests. An
                        ' overflowing column may therefore still be pushed off-screen.
                        Select Case XIWidth
                            Case Is < XI_DrawMinWidth : XIWidth = XI_DrawMinWidth
                        End Select
                        Select Case XIHeadIndex
                            Case Is <> XIHeadsCount
                                Select Case (XILeft + XIWidth + 2)
                                    ' A column overflowing the panel by more than 2 px is moved 10
                                    ' px past the right edge with width 0. XIHeadIcon then skips
                                    ' it, because the span is below the minimum.
                                    Case Is > Val(BralerioItems.Width) : XILeft = BralerioItems.Width + 10 : XIWidth = 0
                                End Select
                        End Select
                        ' The XI_DrawMinWidth terms cancel, so this tests whether the left edge
                        ' minus 2 passes the panel width less the last column's width.
                        Select Case (XILeft + XI_DrawMinWidth - XI_DrawMinWidth - 2)
                            Case Is > (Val(BralerioItems.Width) - Val(T2(2))) : XILeft = BralerioItems.Width + 10 : XIWidth = 0
                        End Select : XI_DynamicZero = XILeft : XI_DynamicFlow = XIWidth + 1 - XIHeadMargin
                End Select
        End Select
        ' The last column's margin is zeroed only after the span is set, so it still affects the
        ' span but not the text, image or edit margins below.
        Select Case XIHeadIndex
            Case XIHeadsCount : XIHeadMargin = 0
        End Select
        ' A negative margin is detected by its leading "-" and turned positive by removing the
        ' sign. It then sets the image margin, a text margin of margin + row margin + 2, and an
        ' edit margin of margin + 2 × XI_PlusMinus + 2 (round rows) or + 4. A non-negative margin
        ' leaves the edit margin at 17 or 10 and sets the text margin to row margin + 6.
        Select Case Strings.Left(XIHeadMargin, 1)
            Case "-"
                XIHeadMargin = Replace(XIHeadMargin, "-", "") : XI_TextRightMargin = XIHeadMargin + XIRowMargin + 2 : XI_ImageMarginWidth = XIHeadMargin
                Select Case XI_RoundRows
                    Case True : XI_EditMarginWidth = XIHeadMargin + XI_PlusMinus + XI_PlusMinus + 2
                    Case Else : XI_EditMarginWidth = XIHeadMargin + XI_PlusMinus + XI_PlusMinus + 4
                End Select
            Case Else
                XI_TextRightMargin = XIRowMargin + 6
        End Select
    End Sub

    ''' <summary>
    ''' Paints headers only when the theme and setup states are "A" and the head state is "B". The
    ''' smoothing mode follows XI_HighQuality before DrawHeads runs.
    ''' </summary>
    Private Sub BralerioHeads_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioHeads.Paint
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case XISetupAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case XIHeadAssistent
            Case "B"
            Case Else : Exit Sub
        End Select
        Select Case XI_HighQuality
            Case False
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.None
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select : DrawHeads(BralerioHeads, e)
        Select Case HeadMouseMove
            Case True
                Select Case XI_RoundRows
                    Case True
                    Case Else
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same state gate as the header painter and then draws the rows through DrawStyle.
    ''' </summary>
    Private Sub BralerioItems_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BralerioItems.Paint
        On Error Resume Next
        Select Case XIThemesAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case XISetupAssistent
            Case "A"
            Case Else : Exit Sub
        End Select
        Select Case XIHeadAssistent
            Case "B"
            Case Else : Exit Sub
        End Select
        Select Case XI_HighQuality
            Case False
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.None
            Case True
                e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        End Select : DrawStyle(BralerioItems, e)
        Select Case CorylusTravel
            Case "R45SAW-00"
                ' For two specific CorylusTravel values, a text block is drawn over the rows. Its
                ' rectangle takes the header and board heights off the control's height.
                TextRenderer.DrawText(e.Graphics, ("A" & Chr(13) & Chr(10) & "BeldaNix/Software" & Chr(13) & Chr(10) & "Solutions" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & XI_VersionInfo), CorylusFont, New Rectangle(10, 1, Me.Width - 20, Me.Height - BralerioHeads.Height - BralerioControl.Height - 5), XI_ColorRowText.Color, CorylusTextAlignment)
            Case "Q71SAW-03"
                TextRenderer.DrawText(e.Graphics, ("Tryout" & Chr(13) & Chr(10) & "Evaluation Edition" & Chr(13) & Chr(10)), CorylusFont, New Rectangle(10, 1, Me.Width - 20, Me.Height - BralerioHeads.Height - BralerioControl.Height - 5), XI_ColorRowText.Color, CorylusTextAlignment)
        End Select
        Select Case CanMultiSelect
            Case True
                Select Case ActivateMouseDown
                    Case True
                        Dim XIPen As Pen, XIRect As Rectangle
                        ' The selection pen takes the row text colour shifted by R-7, G-5, B+10,
                        ' with each channel clamped to 0–255 so that no FromArgb argument falls
                        ' out of range.
                        XIPen = New Pen(Color.FromArgb(Math.Max(0, XI_ColorRowText.Color.R - 7), Math.Max(0, XI_ColorRowText.Color.G - 5), Math.Min(255, XI_ColorRowText.Color.B + 10)), 1)
                        XIPen.DashStyle = Drawing2D.DashStyle.Dash
                        ' Min and Abs normalise the drag, so dragging up or left still gives a
                        ' rectangle with a positive size.
                        XIRect = New Rectangle(Math.Min(ActivateStartX, ActivateCurX), Math.Min(ActivateStartY, ActivateCurY), Math.Abs(ActivateStartX - ActivateCurX), Math.Abs(ActivateStartY - ActivateCurY))
                        e.Graphics.DrawRectangle(XIPen, XIRect)
                        XIPen.Dispose()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Forwards to DrawRows, so the items panel paint has a single drawing entry point.
    ''' </summary>
    Private Sub DrawStyle(ByVal Obj As Object, ByVal e As PaintEventArgs)
        On Error Resume Next
        DrawRows(Obj, e)
    End Sub

    ''' <summary>
    ''' Skips drawing when the span from the most recent layout (XI_DynamicFlow) is under the
    ''' minimum width + 2, as for the off-screen columns set by XIGlobalDynamic.
    ''' </summary>
    Private Sub XIHeadIcon(ByVal Obj As Object, ByVal e As PaintEventArgs, ByVal FileName As String, ByVal XILeft As Integer, ByVal XITop As Integer, ByVal DrawIndex As Integer)
        On Error Resume Next
        Select Case XI_DynamicFlow
            Case Is < XI_DrawMinWidth + 2 : Exit Sub
        End Select
        Dim XImg As New Icon(FileName), SplitTemp() As String, TempString As Object
        ' A name such as "x{XRS}{abc}" yields the key "abc", which is loaded from
        ' XI_ResourceSystem in place of a file.
        Select Case FileName.Contains("{XRS}{")
            Case True : SplitTemp = Split(FileName, "{XRS}{") : TempString = Replace(SplitTemp(1), "}", "")
                XImg = XI_ResourceSystem.GetObject(TempString)
        End Select
        Dim XBmp As Bitmap = XImg.ToBitmap()
        ' The icon is drawn at a fixed 16×16, inset 5 px from the left and 1 px from the top of
        ' the given point.
        e.Graphics.DrawImage(XBmp, XILeft + 5, XITop + 1, 16, 16)
        XBmp.Dispose() : XImg.Dispose()
    End Sub

End Class
