' Paints the heading strip and the row grid of a multi-column list, one column at a time, from
' tab-separated column descriptions held in ColumnColl. DrawHeads and DrawRows follow the same
' steps. Each splits the current description into XI_XITechnic and works out the column's left
' edge and width into the shared fields XI_DynamicZero and XI_DynamicFlow. It then picks an
' alternating back colour and hands the cell to DrawMode before any text is drawn. Because those
' fields are class-level and overwritten for each column, anything drawn after a loop uses
' whatever the last processed column left in them. StringReplace flattens free text to one line
' for TextRenderer.
Imports SD = System.Drawing

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region " Private BackGround Declarations "

#End Region

#Region " Public Declarations "

#End Region

    '-------------------------------------------------------------------------
    '  =================Help Functions And Procedures ======================
    '-------------------------------------------------------------------------

    Private Sub DrawHeads(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Any failing statement is passed over and the next one runs with whatever the shared
        ' fields already hold, for example a description with too few tab fields or a font that
        ' cannot be built.
        On Error Resume Next
        ' Lets the base UserControl painting run before the heads are drawn on the same Graphics.
        MyBase.OnPaint(e)
        '----------------------------------------------
        ' Local Variables Draw Column Heads
        '----------------------------------------------
        Dim ColumnCount As Integer = 0
        Dim ColumnText As String
        Dim IconCount As Integer
        Dim IconWidth As Integer

        '-----------------------
        ' Draw Column Graffic2
        '-----------------------
        For Each ColumnText In ColumnColl

            ColumnCount = ColumnCount + 1
            ' The counter is raised before the lookup, so the first pass reads index 1; ColumnText
            ' itself is never read. Fields used here: 1 start, 2 and 10 width terms, 11 passed on
            ' to XIGlobalDynamic, 3 heading text, 4 to 6 font, 8 text flags, 12 icon key.
            XI_XITechnic = Split(ColumnColl(ColumnCount), vbTab)

            Select Case XI_XITechnic(0)
                ' A description whose first field is empty gets no heading at all, and the
                ' geometry fields keep the previous column's values.
                Case "" : Continue For
            End Select



            Select Case XI_XITechnic(1)
                ' The field is a string compared with a number, so it is converted first. A
                ' negative start hides the column by giving it zero width left of the strip.
                Case Is < 0

                    XI_DynamicZero = -50
                    XI_DynamicFlow = 0
                Case Else
                    Select Case XI_DynamicResize
                        Case False

                            XI_DynamicZero = Val(XI_XITechnic(1))
                            ' Fixed layout: the width is field 2 minus field 10, so field 2 = 150
                            ' and field 10 = 30 give a width of 120 starting at field 1.
                            XI_DynamicFlow = Val(XI_XITechnic(2)) - Val(XI_XITechnic(10))
                        Case True
                            XIGlobalDynamic(XI_XITechnic(1), XI_XITechnic(2), XI_XITechnic(10), XI_XITechnic(11), ColumnCount)

                            Select Case ColumnCount
                                Case XIHeadsCount
                                    ' For the last column only: if the computed start is negative,
                                    ' the width is grown by the gap to the strip width. Flow +
                                    ' (Width - Flow) leaves the column exactly BralerioItems.Width
                                    ' wide, starting at 0.
                                    IconCount = BralerioItems.Width - XI_DynamicFlow
                                    Select Case XI_DynamicZero
                                        Case Is < 0
                                            XI_DynamicZero = 0
                                            XI_DynamicFlow = XI_DynamicFlow + IconCount
                                    End Select

                            End Select
                    End Select
            End Select
            ' With zero or one column the single heading spans the whole strip, overriding
            ' anything computed above.
            Select Case XIHeadsCount
                Case 0
                    XI_DynamicZero = 0
                    XI_DynamicFlow = BralerioItems.Width
                Case 1
                    XI_DynamicZero = 0
                    XI_DynamicFlow = BralerioItems.Width

            End Select

            '-------------------------
            ' Bralerio Text and Font
            '----------------------
            XIHeadsText = XI_XITechnic(3)
            Dim OldHeadsFont As SD.Font = XIHeadsFont
            ' Field 6 is cast to an integer and passed as the FontStyle bits; the size is taken in
            ' points.
            XIHeadsFont = New SD.Font(XI_XITechnic(4), XI_XITechnic(5), CInt(XI_XITechnic(6)), SD.GraphicsUnit.Point)
            ' The previous font is released only after its replacement exists, and never when both
            ' references are the same object.
            If OldHeadsFont IsNot Nothing AndAlso OldHeadsFont IsNot XIHeadsFont Then OldHeadsFont.Dispose()

            '---------------------------
            ' Draw Head Not Color Selected But Alternating ColorPen is Used
            '---------------------------
            Select Case XI_ColorSpreading
                Case False
                    XI_ColorHeadBack = XI_ColorCrime
                Case True

                    ' Odd columns (1, 3, ...) take XI_ColorTrime and even columns take
                    ' XI_ColorCrime; with spreading off every column uses XI_ColorCrime.
                    Select Case ColumnCount Mod 2
                        Case 0
                            XI_ColorHeadBack = XI_ColorCrime
                        Case Else
                            XI_ColorHeadBack = XI_ColorTrime
                    End Select
            End Select

            ' The background cell is 22 pixels high at the top of the strip and is drawn even when
            ' the column is too narrow for text.
            DrawMode(Obj, e, True, ColumnCount, ColumnCount, XI_DrawMode, XI_DynamicZero, 0, XI_DynamicFlow, 22, XI_ColorHeadBack, False)


            ' Text and icon are drawn only when the width is at least two pixels over
            ' XI_DrawMinWidth; hidden columns have width 0 and never pass.
            Select Case XI_DynamicFlow
                Case Is >= XI_DrawMinWidth + 2

                    '-------------------------------------------------------
                    ' Replace Special Characters On The Bralerio To Right Order
                    '-------------------------------------------------------
                    Select Case XIHeadsText.Contains("&")
                        ' TextRenderer treats a single ampersand as a mnemonic prefix, so it is
                        ' doubled to show literally.
                        Case True : XIHeadsText = Replace(XIHeadsText, "&", "&&")
                    End Select

                    IconWidth = 0

                    '----------------------------------------------
                    ' Draw Column Head Icon
                    '----------------------------------------------

                    Select Case XI_XITechnic(12)
                        Case "{NHIC}" : IconWidth = 0
                        Case Else

                            XIHeadIcon(Obj, e, XI_XITechnic(12), XI_DynamicZero, 3, 0)
                            ' The text rectangle is shifted right by 17 pixels to clear the icon
                            ' drawn at the column's left edge.
                            IconWidth = 17

                    End Select
                    ' The two branches differ only in the text colour: XI_ColorAstonText when
                    ' active, XI_ColorHeadText otherwise.
                    Select Case XI_AstonActivate
                        Case True

                            Select Case ColumnCount
                                Case XIHeadsCount

                                    Select Case PageCount
                                        Case Is > 1

                                            '---------------------------------
                                            ' This Leaves Room For the Next Button
                                            '---------------------------------
                                            TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 11, 22), XI_ColorAstonText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                                        Case Else

                                            '---------------------------------
                                            ' This Does change The Size of Text
                                            '---------------------------------
                                            TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 5, 22), XI_ColorAstonText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                                    End Select
                                Case Else

                                    '---------------------------------
                                    ' This Does change The Size of Text
                                    '---------------------------------
                                    TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 5, 22), XI_ColorAstonText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                            End Select
                        Case False

                            Select Case ColumnCount
                                Case XIHeadsCount

                                    Select Case PageCount
                                        Case Is > 1

                                            '---------------------------------
                                            ' This Leaves Room For the Next Button
                                            '---------------------------------
                                            TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 11, 22), XI_ColorHeadText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                                        Case Else

                                            '---------------------------------
                                            ' This Does change The Size of Text
                                            '---------------------------------
                                            TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 5, 22), XI_ColorHeadText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                                    End Select
                                Case Else

                                    '---------------------------------
                                    ' This Does change The Size of Text
                                    '---------------------------------
                                    TextRenderer.DrawText(e.Graphics, XIHeadsText, XIHeadsFont, New Rectangle(XI_DynamicZero + XI_PlusMinus + IconWidth, 4 + XI_OverrideTextHeads, XI_DynamicFlow - XI_TextRightMargin - IconWidth - 5, 22), XI_ColorHeadText.Color, CType(XI_XITechnic(8) Or TextFormatFlags.EndEllipsis, System.Windows.Forms.TextFormatFlags))
                            End Select
                    End Select
            End Select
        Next
        '----------------------------------------------------
        ' This Draws the Back Button trough a TextRenderer
        '----------------------------------------------------
        Select Case PageCount
            ' The page marker is drawn from the start and width left by the last processed column,
            ' one pixel in and four narrower, which is why that column's heading gives up six
            ' extra pixels.
            Case Is > 1

                '---------------------------------------------------------------------
                ' This Draws Back and Next Button trough a TextRenderer To no flickers
                '---------------------------------------------------------------------
                Select Case XI_AstonActivate
                    Case True

                        TextRenderer.DrawText(e.Graphics, Chr(139) + " " + Chr(155), DimaFont, New Rectangle(XI_DynamicZero + 1, -1, XI_DynamicFlow - 4, 22), XI_ColorAstonText.Color, DimaTextAlignment)
                    Case Else
                        TextRenderer.DrawText(e.Graphics, Chr(139) + " " + Chr(155), DimaFont, New Rectangle(XI_DynamicZero + 1, -1, XI_DynamicFlow - 4, 22), XI_ColorHeadText.Color, DimaTextAlignment)
                End Select
        End Select
        ' The paint arguments are disposed here, after the last use of e.Graphics in this method.
        e.Dispose()

    End Sub


    Private Sub DrawRows(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        On Error Resume Next
        MyBase.OnPaint(e)
        '----------------------------------------------
        ' Local Variables Draw Column Rows
        '----------------------------------------------
        Dim ColumnCount As Integer = 0
        Dim ColumnText As String
        Dim IconCount As Integer
        Dim IconWidth As Integer
        ' Obj is late-bound, so its Height is read at run time. Row slots are the height divided
        ' by the row height, rounded: 200 / 18 = 11.1 gives 11, and the loop below runs 12 times,
        ' from 0 to 11.
        Dim LineMarge As Integer = Math.Round(Obj.Height / XI_DrawHeight)

        Select Case BralerioItems.Height
            ' A negative list height stops row drawing before any column is touched.
            Case Is < 0 : Exit Sub
        End Select
        '-----------------------
        ' Draw Column Bralerio
        '-----------------------
        For Each ColumnText In ColumnColl

            ColumnCount = ColumnCount + 1
            XI_XITechnic = Split(ColumnColl(ColumnCount), vbTab)

            RowFontSize = XI_XITechnic(7)
            ' Row text is always vertically centred and cut with an ellipsis, on top of the
            ' alignment flags in field 9.
            RowTextAlignment = XI_XITechnic(9) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
            '---------------------------------------------------
            ' Draw Each Column With Its Lines First LineColor
            '    Then LineBackColor
            '---------------------------------------------------
            Select Case XI_ColorSpreading
                Case False : XI_ColorRowBack = XI_ColorCrime
                Case True

                    Select Case ColumnCount Mod 2
                        Case 0
                            XI_ColorRowBack = XI_ColorCrime
                        Case Else
                            XI_ColorRowBack = XI_ColorTrime
                    End Select
            End Select

            ' Column geometry uses the same rules as the heading pass, so rows line up under their
            ' headings; unlike that pass, empty first fields are not skipped here.
            Select Case XI_XITechnic(1)
                Case Is < 0
                    XI_DynamicZero = -50
                    XI_DynamicFlow = 0
                Case Else

                    Select Case XI_DynamicResize
                        Case False
                            XI_DynamicZero = Val(XI_XITechnic(1))
                            XI_DynamicFlow = Val(XI_XITechnic(2)) - Val(XI_XITechnic(10))
                        Case True
                            XIGlobalDynamic(XI_XITechnic(1), XI_XITechnic(2), XI_XITechnic(10), XI_XITechnic(11), ColumnCount)
                            Select Case ColumnCount
                                Case XIHeadsCount
                                    IconCount = BralerioItems.Width - XI_DynamicFlow
                                    Select Case XI_DynamicZero
                                        Case Is < 0
                                            XI_DynamicZero = 0
                                            XI_DynamicFlow = XI_DynamicFlow + IconCount
                                    End Select
                            End Select
                    End Select
            End Select

            Select Case XIHeadsCount
                Case 0
                    XI_DynamicZero = 0
                    XI_DynamicFlow = BralerioItems.Width
                Case 1
                    XI_DynamicZero = 0
                    XI_DynamicFlow = BralerioItems.Width

            End Select

            ' Reset at the start of each column's row pass.
            DrawRowsCount = 0
            For RowCount As Integer = 0 To LineMarge

                ' The offsets cancel out, so the row's top is XI_DrawHeight * RowCount. With a
                ' height of 18, row 3 gives ShowHere = 35 and a top of 18 + 35 + 1 = 54.
                ShowHere = (XI_DrawHeight * RowCount) - XI_DrawHeight - 1
                ' Every slot gets its background, including slots past XI_RowsShows, so the whole
                ' column area is filled.
                DrawMode(Obj, e, False, ColumnCount, RowCount, XI_DrawMode, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, XI_DynamicFlow, XI_DrawHeight, XI_ColorRowBack, False)

                Select Case RowCount
                    ' Cases are tested in order, so slots at or beyond XI_RowsShows never reach
                    ' the selected or normal line drawing.
                    Case Is > XI_RowsShows - 1 : Continue For
                    ' The slot equal to SelectedIndex - 1 is drawn as selected without the
                    ' item-count check used for normal rows.
                    Case SelectedIndex - 1
                        DrawRowLine(Obj, e, RowCount, RowCount + 1, ColumnCount, "Selected", XI_DynamicFlow)


                    Case Is < XI_RowsShows
                        ' ShowFrom is the offset of the first visible item. Example: ShowFrom "20"
                        ' and slot 4 address item 25, which is skipped when RowOrchid holds only
                        ' 24 items.
                        Select Case Val(ShowFrom) + RowCount + 1
                            Case Is > RowOrchid.Count
                                Continue For
                            Case Else
                                DrawRowLine(Obj, e, RowCount, RowCount + 1, ColumnCount, "All", XI_DynamicFlow)
                        End Select

                End Select
            Next


        Next
        e.Dispose()
    End Sub


    Private Function StringReplace(ByVal ReplaceString As String)
        On Error Resume Next
        Select Case ReplaceString.Contains("&")
            ' Ampersands are doubled first so TextRenderer shows them literally.
            Case True : ReplaceString = Replace(ReplaceString, "&", "&&")
        End Select
        Select Case ReplaceString.Contains(vbNewLine)
            ' The two-character line break is replaced before lone CR and LF, so "a" CRLF "b"
            ' becomes "a b" with one space rather than two.
            Case True : ReplaceString = Replace(ReplaceString, vbNewLine, " ")
        End Select
        Select Case ReplaceString.Contains(vbCr)
            Case True : ReplaceString = Replace(ReplaceString, vbCr, " ")
        End Select
        Select Case ReplaceString.Contains(vbLf)
            Case True : ReplaceString = Replace(ReplaceString, vbLf, " ")
        End Select


        ' The result is a single-line string with every CR and LF turned into a space.
        Return ReplaceString
    End Function


End Class
