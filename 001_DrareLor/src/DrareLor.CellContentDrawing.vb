' Draws one cell of one row for the owner-drawn list control. The row's string in RowColl is split
' on "-{XIG}-" to get its per-row colour, font style, alignment, checkbox, image, icon and
' per-cell style fields. The cell text is the tab-separated value at the column position, and a
' second line can be drawn under it. Each call overwrites the shared drawing fields
' (OptionalFontStyle, SecondaryFontStyle, OptionalFontColor, SecondaryFontColor,
' OptionalTextAlignment, XI_XITechnic, XI_RatingWidth) and disposes the fonts and pens it
' replaces. Option Strict Off allows the implicit conversions the code relies on, such as
' assigning a Long to OptionalTextAlignment in the alignment step.
Option Strict Off
Imports System.Drawing.Drawing2D 'Used for Image Gradient, Brushes and Sizes

Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Paints the cell at 1-based ColumnIndex of row RowIndex, where DrawIndex is the row's visible
    ''' draw position. Code "Selected" paints the highlight background and redraws the overlays over
    ''' it; "All" paints only the text in the row colour; any other Code draws no text. Width is the
    ''' column width and gates both drawing and text.
    ''' </summary>
    Private Sub DrawRowLine(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, _
                            ByVal DrawIndex As Integer, ByVal RowIndex As Integer, ByVal ColumnIndex As Integer, ByVal Code As String, Optional ByVal Width As Integer = 0)
        ' Any runtime error, such as a row string with too few fields or a non-numeric field, is
        ' skipped and execution continues with the next statement. A malformed row therefore draws
        ' partially instead of throwing out of the paint.
        On Error Resume Next
        ' Drawing happens only when XIRowsAssistent is "B"; every other value returns at once.
        Select Case XIRowsAssistent
            Case "B" '\Beta
            Case Else
                Exit Sub
        End Select
        ' Columns narrower than XI_DrawMinWidth + 2 draw nothing. For example, a minimum of 10
        ' skips any width below 12. This exit and the one above return before e is disposed at the
        ' end.
        Select Case Width
            Case Is < XI_DrawMinWidth + 2 : Exit Sub
        End Select
        MyBase.OnPaint(e)
        ' When CorylusTravel equals "R45SAW-00", the whole cell body is skipped. Any other value
        ' draws.
        Select Case CorylusTravel
            Case "R45SAW-00"
            Case Else
                ' Top of the text rectangle: XI_DrawHeight + ShowHere + 1 + XI_OverrideTextRows.
                ' For example, 20 + 0 + 1 + 0 gives 21. The multi-line heights and row spacing
                ' below shift it upward.
                Dim ArrisingReference As Integer = XI_DrawHeight + ShowHere + 1 + XI_OverrideTextRows
                Dim MultiLines_Left As Integer = 2
                ' Row fields, as read below: 1 is colour, 2 is font style, 3 is alignment, 4 is
                ' checkbox, 5 and 6 are the image and its column, 7 and 8 are the icon and its
                ' column, 9 and 10 are the style code and its column, and 12 is the special-column
                ' font name.
                Dim SpliTechnique() As String = Split(CType(RowColl(RowIndex), String), "-{XIG}-")
                Select Case SpliTechnique(1)
                    ' The literal "-, -, -" means no custom colour, so the row uses
                    ' XI_ColorRowText.
                    Case "-, -, -"
                        OptionalFontColor.Color = XI_ColorRowText.Color
                    Case Else
                        ' Padding with four ", " separators guarantees that indices 3 to 5 exist
                        ' after the split. For example, "255, 0, 0" becomes
                        ' "255","0","0","","","","", so indices 3, 4 and 5 are empty rather than
                        ' out of range.
                        Dim ColorStirrings As String = (SpliTechnique(1) & ", , , , ")
                        Dim SecondTechnique() As String = Split(ColorStirrings, ", ")
                        ' The RGB colour applies to the whole row first. It is kept if no column
                        ' numbers follow the three channels.
                        OptionalFontColor.Color = Color.FromArgb(CInt(SecondTechnique(0)), CInt(SecondTechnique(1)), CInt(SecondTechnique(2)))
                        Select Case SecondTechnique(3)
                            ' No column list, so jump past the per-column checks and keep the
                            ' whole-row colour.
                            Case "" : GoTo Invisible
                        End Select
                        ' With a column list, the colour is reset to the default, and only the
                        ' listed columns (up to three) get the RGB colour. For example, "0, 128,
                        ' 0, 2, 4" colours columns 2 and 4 green and leaves the rest default.
                        OptionalFontColor.Color = XI_ColorRowText.Color
                        'Assistant Third Color
                        Select Case SecondTechnique(3)
                            Case CType(ColumnIndex, String)
                                OptionalFontColor.Color = Color.FromArgb(CInt(SecondTechnique(0)), CInt(SecondTechnique(1)), CInt(SecondTechnique(2)))
                        End Select
                        'Assistant Forth Color
                        Select Case SecondTechnique(4)
                            ' The fifth position is examined only when the fourth is non-empty.
                            Case ""
                            Case Else
                                Select Case SecondTechnique(4)
                                    Case CType(ColumnIndex, String)
                                        OptionalFontColor.Color = Color.FromArgb(CInt(SecondTechnique(0)), CInt(SecondTechnique(1)), CInt(SecondTechnique(2)))
                                End Select
                                'Assistant Fifth Color
                                Select Case SecondTechnique(5)
                                    Case ""
                                    Case Else
                                        Select Case SecondTechnique(5)
                                            Case CType(ColumnIndex, String)
                                                OptionalFontColor.Color = Color.FromArgb(CInt(SecondTechnique(0)), CInt(SecondTechnique(1)), CInt(SecondTechnique(2)))
                                        End Select
                                End Select
                        End Select
                End Select
' Target of the jump above. Both colour paths continue here.
Invisible:
                '''''''''''''''''''''''''''''''''''''''''''Font Style Generate
                Dim OldOptionalFont As Font = OptionalFontStyle
                Dim OldSecondaryFont As Font = SecondaryFontStyle
                ' Field 2 "0" means regular. Any other value is read as the numeric FontStyle
                ' flags: 1 bold, 2 italic, 4 underline, 8 strikeout, so "3" is bold italic. The
                ' second-line font is always 8.25 pt in the row font family.
                Select Case SpliTechnique(2)
                    Case "0"
                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Regular, GraphicsUnit.Point)
                        SecondaryFontStyle = New Font(RowFont.Name, 8.25, FontStyle.Regular, GraphicsUnit.Point)
                    Case Else
                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, CType(SpliTechnique(2), FontStyle), GraphicsUnit.Point)
                        SecondaryFontStyle = New Font(RowFont.Name, 8.25, CType(SpliTechnique(2), FontStyle), GraphicsUnit.Point)
                End Select
                If OldOptionalFont IsNot Nothing AndAlso OldOptionalFont IsNot OptionalFontStyle Then OldOptionalFont.Dispose()
                If OldSecondaryFont IsNot Nothing AndAlso OldSecondaryFont IsNot SecondaryFontStyle Then OldSecondaryFont.Dispose()
                '''''''''''''''''''''''''''''''''''''''''''Font Allignment Generate
                Select Case SpliTechnique(3)
                    Case "0"
                        OptionalTextAlignment = RowTextAlignment
                    Case Else
                        OptionalTextAlignment = (CType(SpliTechnique(3), Long) Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                End Select
                ' The whole row string is split on tabs. ColumnIndex is 1-based, so column 1 reads
                ' cell 0.
                XI_XITechnic = Split(CType(RowColl(RowIndex), String), Chr(9))
                Dim Input As String = (XI_XITechnic(ColumnIndex - 1))
                ' A missing cell becomes an empty string so the later string calls have a value to
                ' work on.
                Select Case Input
                    Case Nothing : Input = ""
                End Select
                '''''''''''''''''''''SplitTechnik
                Select Case Input.Contains("-{XIG}-")
                    Case True
                        Dim SplTech() As String = (Split(Input, "-{XIG}-"))
                        Input = SplTech(0)
                End Select
                ''''''''''''''''Over-All-Width Text Algo&LeftCropping
                Input = CType(StringReplace(Input), String)
                ' Text is blanked below 15 pixels of width, while checkbox, image and icon drawing
                ' below still run.
                Select Case Width
                    Case Is < 15 : Input = ""
                End Select
                ''''''''''''''''Determine MultiStyle
                Dim MultiStyle As Boolean = False
                ' Row heights of 32, 48, 64 and 96 (excluding the spacing override) switch to two
                ' lines and raise the first line's top. At 32, the offset goes from +1 to -6,
                ' which moves the text 7 pixels up. At 96, it goes to -35.
                Select Case XI_DrawHeight - XI_OverrideRowSpacing
                    Case Is = 32 : ArrisingReference = XI_DrawHeight + ShowHere - 6 + XI_OverrideTextRows : MultiStyle = True
                    Case Is = 48 : ArrisingReference = XI_DrawHeight + ShowHere - 11 + XI_OverrideTextRows : MultiStyle = True
                    Case Is = 64 : ArrisingReference = XI_DrawHeight + ShowHere - 19 + XI_OverrideTextRows : MultiStyle = True
                    Case Is = 96 : ArrisingReference = XI_DrawHeight + ShowHere - 35 + XI_OverrideTextRows : MultiStyle = True
                End Select
                Dim Feed As String = ""
                Select Case MultiStyle
                    ' The second-line colour is the main text colour minus 20 on each channel. If
                    ' a channel is below 20, Color.FromArgb raises, the assignment is skipped, and
                    ' the previous pen stays in use and is not disposed.
                    Case True : Dim OldSecondaryPen As Pen = SecondaryFontColor
                        SecondaryFontColor = New Pen(Color.FromArgb(OptionalFontColor.Color.R - 20, OptionalFontColor.Color.G - 20, OptionalFontColor.Color.B - 20))
                        If OldSecondaryPen IsNot Nothing AndAlso OldSecondaryPen IsNot SecondaryFontColor Then OldSecondaryPen.Dispose()
                        ' This test holds whenever ColumnIndex is positive. The second line is
                        ' read from the cells stored after the visible columns: with 4 columns,
                        ' column 2 reads cell index 5. An index past the end raises, and Feed
                        ' stays empty.
                        Select Case ColumnColl.Count
                            Case Is < ColumnColl.Count + ColumnIndex
                                Feed = XI_XITechnic(ColumnColl.Count + ColumnIndex - 1)
                        End Select
                        Select Case Feed
                            Case Nothing : Feed = ""
                        End Select
                        ' The second-line value gets the same suffix stripping, text processing
                        ' and narrow-width blanking as the main text.
                        Select Case Feed.Contains("-{XIG}-")
                            Case True
                                Dim SplTech() As String = (Split(Feed, "-{XIG}-"))
                                Feed = SplTech(0)
                        End Select
                        Feed = CType(StringReplace(Feed), String)
                        Select Case Width
                            Case Is < 15 : Feed = ""
                        End Select
                End Select
                ' A non-zero row spacing override raises the text by XI_RowSpacingMargin pixels.
                Select Case XI_OverrideRowSpacing
                    Case Is <> 0 : ArrisingReference = ArrisingReference - XI_RowSpacingMargin
                End Select
                Dim CheckBox As String = "0"
                ' Field 4: "{NRCB}" means no checkbox. "1" draws with the first Boolean False, and
                ' "2" draws with it True. The local code is stored swapped ("2" for field 1, "1"
                ' for field 2), and the highlighted redraws below map it back, so each row gets
                ' the same first Boolean again with the second Boolean True.
                Select Case SpliTechnique(4)
                    Case "{NRCB}"
                    Case "1"
                        CheckBox = "2" : DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, False, False, ColumnIndex)
                    Case "2"
                        CheckBox = "1" : DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, True, False, ColumnIndex)
                End Select
                Dim Imej As String = ""
                ' Field 5 names an image drawn only in the column given by field 6. That cell's
                ' text and second line are cleared so the image stands alone. The final argument
                ' is False here and True on the highlighted redraws.
                Select Case SpliTechnique(5)
                    Case "{NRIM}"
                    Case Else
                        Select Case ColumnIndex
                            Case CType(SpliTechnique(6), Integer)
                                Imej = SpliTechnique(5) : DrawImage(Obj, e, SpliTechnique(5), XI_DynamicZero, XI_DrawHeight + ShowHere + 1, Width, RowIndex, False) : Input = "" : Feed = ""
                        End Select
                End Select
                Dim Icon As String = ""
                ' Field 7 names an icon drawn only in the column given by field 8. Unlike the
                ' image, the cell text is kept.
                Select Case SpliTechnique(7)
                    Case "{NRIC}"
                    Case Else
                        Select Case ColumnIndex
                            Case CType(SpliTechnique(8), Integer) : Icon = SpliTechnique(7) : DrawIcon(Obj, e, SpliTechnique(7), XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex)
                        End Select
                End Select
                ' The font in use before the per-cell style and special-column overrides is held
                ' so it can be disposed once replaced.
                Dim RowStyleFont As Font = OptionalFontStyle
                ' Field 9 is a style code applied only in the column given by field 10. It takes
                ' one style tag ({XB}, {XI}, {XS}, {XU}) and/or one alignment tag ({XL}, {XC},
                ' {XR}) in that order. An alignment-only code keeps the current font, and an
                ' unlisted code changes nothing.
                Select Case SpliTechnique(9)
                    Case "{NRCD}"
                    Case Else
                        Select Case ColumnIndex
                            Case CType(SpliTechnique(10), Integer)
                                Select Case SpliTechnique(9)
                                    Case "{XB}" : OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Bold, GraphicsUnit.Point)
                                    Case "{XI}" : OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Italic, GraphicsUnit.Point)
                                    Case "{XS}" : OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Strikeout, GraphicsUnit.Point)
                                    Case "{XU}" : OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Underline, GraphicsUnit.Point)
                                    Case "{XL}" : OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
                                    Case "{XC}" : OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                                    Case "{XR}" : OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
                                    Case "{XU}{XL}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Underline, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
                                    Case "{XU}{XC}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Underline, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                                    Case "{XU}{XR}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Underline, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
                                    Case "{XS}{XL}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Strikeout, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
                                    Case "{XS}{XC}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Strikeout, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                                    Case "{XS}{XR}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Strikeout, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
                                    Case "{XB}{XL}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Bold, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
                                    Case "{XB}{XC}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Bold, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                                    Case "{XB}{XR}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Bold, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
                                    Case "{XI}{XL}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Italic, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
                                    Case "{XI}{XC}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Italic, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                                    Case "{XI}{XR}"
                                        OptionalFontStyle = New Font(RowFont.Name, RowFontSize, FontStyle.Italic, GraphicsUnit.Point)
                                        OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
                                End Select
                        End Select
                End Select
                ''''''''''''''''''''''''''''''''''''''''''Special Columns Font Properties
                Select Case XI_SpecialFontActivate
                    ' For the special column, the font family comes from field 12 with the special
                    ' size and style. The alignment is XI_SpecialAlignment plus vertical centring
                    ' and an end ellipsis. This overrides any field 9 style in that column.
                    Case True
                        Select Case ColumnIndex
                            Case XI_SpecialHeadIndex
                                OptionalFontStyle = New Font(SpliTechnique(12), XI_SpecialFontSize, XI_SpecialFontStyle, GraphicsUnit.Point)
                                OptionalTextAlignment = XI_SpecialAlignment Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
                        End Select
                End Select
                ' Disposes the pre-override font only if it was replaced. The new font stays in
                ' OptionalFontStyle and is the one disposed by the next call's font step.
                If RowStyleFont IsNot Nothing AndAlso RowStyleFont IsNot OptionalFontStyle Then RowStyleFont.Dispose()
                ' Counts every call that gets past the early exits, whatever Code is.
                DrawRowsCount = DrawRowsCount + 1
                Select Case Code
                    Case "Selected"
                        ' With MultiLines off, the selected row repaints its highlight and then
                        ' redraws icon, image and checkbox over it. With MultiLines on, only the
                        ' text is drawn here, and the highlight is left to the multi-line block
                        ' below.
                        Select Case MultiLines
                            Case False
                                DrawMode(Obj, e, False, ColumnIndex, DrawIndex, XI_DrawMode, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, XI_DynamicFlow, XI_DrawHeight, RowsHighlightColor, True)
                                Select Case Icon
                                    Case "" '''Do Nothing
                                    Case Else : DrawIcon(Obj, e, Icon, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex)
                                End Select
                                Select Case Imej
                                    Case "" '''Do Nothing
                                    Case Else : DrawImage(Obj, e, Imej, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, Width, RowIndex, True)
                                End Select
                                Select Case CheckBox
                                    Case "1"
                                        DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, True, True, ColumnIndex)
                                    Case "2"
                                        DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, False, True, ColumnIndex)
                                End Select
                                Select Case Imej '''Another Check For Asyncronize Redrawing
                                    Case "" '''Do Nothing
                                    Case Else : DrawImage(Obj, e, Imej, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, Width, RowIndex, True)
                                End Select
                                Select Case XI_RatingSystem
                                    Case False
                                        ' Text rectangle: x = XI_DynamicZero + XI_PlusMinus + 2,
                                        ' width = XI_DynamicFlow - XI_PlusMinus -
                                        ' XI_TextRightMargin - 2. For example, zero 100, PlusMinus
                                        ' 0, flow 80 and margin 4 give x 102 and width 74. The
                                        ' height is the full row height, so vertical centring uses
                                        ' the whole row.
                                        TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                    Case True
                                        Select Case ColumnIndex
                                            ' In the rating column no text is drawn, because that
                                            ' column is painted as blocks at the end of the
                                            ' method.
                                            Case Is <> XI_RatingHead
                                                TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                        End Select
                                End Select
                            Case True
                                Select Case XI_RatingSystem
                                    Case False
                                        TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                    Case True
                                        Select Case ColumnIndex
                                            Case Is <> XI_RatingHead
                                                TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                        End Select
                                End Select
                        End Select
                        Select Case MultiStyle
                            ' The second line is 14 pixels below the first, indented 10 pixels, 12
                            ' pixels narrower, in the 8.25 pt font and the darker secondary
                            ' colour.
                            Case True : TextRenderer.DrawText(e.Graphics, Feed, SecondaryFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + 10, ArrisingReference + 14, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - 12, XI_DrawHeight), SecondaryFontColor.Color, OptionalTextAlignment)
                        End Select
                    Case "All"
                        Select Case XI_RatingSystem
                            Case False
                                ' Unselected cells use the row's own colour from field 1 instead
                                ' of the highlight text colour.
                                TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), OptionalFontColor.Color, OptionalTextAlignment)
                            Case True
                                Select Case ColumnIndex
                                    Case Is <> XI_RatingHead
                                        TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), OptionalFontColor.Color, OptionalTextAlignment)
                                End Select
                        End Select
                        Select Case MultiStyle
                            Case True : TextRenderer.DrawText(e.Graphics, Feed, SecondaryFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + 10, ArrisingReference + 14, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - 12, XI_DrawHeight), SecondaryFontColor.Color, OptionalTextAlignment)
                        End Select
                End Select
                'Multi Lines ASide
                Select Case MultiLines '''Detect MultiLines
                    Case True
                        ' Each line of BralerioMultiLines holds a 1-based draw index, so "3"
                        ' highlights DrawIndex 2. Blank lines are skipped. SpliTechnique is reused
                        ' here, so row fields are no longer available after this point.
                        SpliTechnique = Split(BralerioMultiLines.Text, vbCrLf)
                        ' Each listed number is matched against DrawIndex + 1. A match repeats the
                        ' selected-row painting for this cell: highlight, icon, checkbox, image,
                        ' text, then the second line.
                        For LineIndex As Integer = 0 To UBound(SpliTechnique) '''Loop Around Array
                            Select Case SpliTechnique(LineIndex)
                                Case "" : Continue For
                            End Select
                            Select Case DrawIndex
                                ' The line text is converted to Double. A non-numeric line raises,
                                ' and the error is skipped.
                                Case Is = CType(SpliTechnique(LineIndex), Double) - 1
                                    DrawMode(Obj, e, False, ColumnIndex, DrawIndex, XI_DrawMode, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, XI_DynamicFlow, XI_DrawHeight, RowsHighlightColor, True)
                                    Select Case Icon
                                        Case "" '''Do Nothing
                                        Case Else : DrawIcon(Obj, e, Icon, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex)
                                    End Select
                                    Select Case CheckBox
                                        Case "1"
                                            DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, True, True, ColumnIndex)
                                        Case "2"
                                            DrawCheckBox(Obj, e, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, RowIndex, False, True, ColumnIndex)
                                    End Select
                                    Select Case Imej
                                        Case "" '''Do Nothing
                                        Case Else : DrawImage(Obj, e, Imej, XI_DynamicZero, XI_DrawHeight + ShowHere + 1, Width, RowIndex, True)
                                    End Select
                                    Select Case XI_RatingSystem
                                        Case False
                                            TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                        Case True
                                            Select Case ColumnIndex
                                                Case Is <> XI_RatingHead
                                                    TextRenderer.DrawText(e.Graphics, Input, OptionalFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + MultiLines_Left, ArrisingReference, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - MultiLines_Left, XI_DrawHeight), XI_ColorTextHighlight.Color, OptionalTextAlignment)
                                            End Select
                                    End Select
                                    Select Case MultiStyle
                                        Case True : TextRenderer.DrawText(e.Graphics, Feed, SecondaryFontStyle, New Rectangle(XI_DynamicZero + XI_PlusMinus + 10, ArrisingReference + 14, XI_DynamicFlow - XI_PlusMinus - XI_TextRightMargin - 12, XI_DrawHeight), SecondaryFontColor.Color, OptionalTextAlignment)
                                    End Select
                            End Select
                        Next
                End Select
                'Rating Check
                Select Case XI_RatingSystem
                    Case True
                        Select Case ColumnIndex
                            ' The rating column draws five blocks, filling as many as the cell
                            ' value.
                            Case Is = XI_RatingHead
                                ' The checks compare strings, not numbers. An empty value, or one
                                ' ordering before "0" or after "5", becomes "-1", which leaves
                                ' every block unfilled.
                                Select Case Input
                                    Case "" : Input = CType(-1, String)
                                    Case Is < CType(0, String) : Input = CType(-1, String)
                                    Case Is > CType(5, String) : Input = CType(-1, String)
                                End Select
                                ' Blocks are 8 pixels tall.
                                Dim XI_RatigxHigh As Integer = 8 '''Determine Height
                                ' The vertical start within the row defaults to half the height
                                ' minus 2. With no spacing override, heights 20 and 32 to 96 all
                                ' give 9: for example, 48/2 - 15 = 9, which keeps the blocks level
                                ' with the raised first line. Height 16 gives 7, and 24 gives 11.
                                Dim XI_RatingHHS As Integer = CInt(XI_DrawHeight / 2 - 2) '''Determine H Start
                                Select Case XI_DrawHeight - XI_OverrideRowSpacing
                                    Case Is = 16 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 1)
                                    Case Is = 20 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 1)
                                    Case Is = 24 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 1)
                                    Case Is = 32 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 7)
                                    Case Is = 48 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 15)
                                    Case Is = 64 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 23)
                                    Case Is = 96 : XI_RatingHHS = CInt(XI_DrawHeight / 2 - 39)
                                End Select
                                XI_RatingHHS = XI_RatingHHS - XI_RowSpacingMargin
                                ' When XI_RatingSpring is on, block width follows the column
                                ' width: XI_DynamicFlow / 6 - 5 when XI_PlusMinus exceeds 10,
                                ' otherwise XI_DynamicFlow / 5 - 6. A flow of 100 gives 14 in the
                                ' second case. When it is off, the current XI_RatingWidth is used
                                ' as is.
                                Select Case XI_RatingSpring
                                    Case True
                                        Select Case XI_PlusMinus
                                            Case Is > 10
                                                XI_RatingWidth = CInt(XI_DynamicFlow / 6 - 5)
                                            Case Else
                                                XI_RatingWidth = CInt(XI_DynamicFlow / 5 - 6)
                                        End Select
                                End Select
                                ' The outline pen is the rating colour darkened by 40 on each
                                ' channel. If a channel is below 40, FromArgb raises, the pen
                                ' stays Nothing, and the outline draws that use it are skipped.
                                Dim RatingAliasPen As New Pen(Color.FromArgb(XI_ColorRating.Color.R - 40, XI_ColorRating.Color.G - 40, XI_ColorRating.Color.B - 40))
                                For Index As Integer = 0 To 4
                                    Select Case Index
                                        ' Blocks 0 to rating - 1 are filled. A rating of 3 fills
                                        ' blocks 0, 1 and 2, and "-1" gives an empty range. Each
                                        ' block's x is XI_DynamicZero + 7 + XI_PlusMinus +
                                        ' XI_RatingWidth * Index + Index, a one-pixel gap. With
                                        ' width 14, blocks start at offsets 7, 22, 37, 52 and 67.
                                        Case 0 To CType(Input, Double) - 1
                                            Dim RatingRectangle As New Rectangle(XI_DynamicZero + 7 + XI_PlusMinus + XI_RatingWidth * Index + Index, XI_DrawHeight + ShowHere + XI_RatingHHS - 2, XI_RatingWidth - 1, XI_RatigxHigh - 0)
                                            ' A filled block shades vertically from the rating
                                            ' colour minus 5 down to minus 35. It gets a dark
                                            ' outer outline and an inner outline inset by one
                                            ' pixel in the rating pen itself.
                                            Dim RatingBackGround As New Drawing2D.LinearGradientBrush(RatingRectangle, Color.FromArgb(XI_ColorRating.Color.R - 5, XI_ColorRating.Color.G - 5, XI_ColorRating.Color.B - 5), Color.FromArgb(XI_ColorRating.Color.R - 35, XI_ColorRating.Color.G - 35, XI_ColorRating.Color.B - 35), Drawing2D.LinearGradientMode.Vertical)
                                            e.Graphics.FillRectangle(RatingBackGround, RatingRectangle)
                                            If RatingBackGround IsNot Nothing Then RatingBackGround.Dispose()
                                            e.Graphics.DrawRectangle(RatingAliasPen, RatingRectangle)
                                            RatingRectangle = New Rectangle(XI_DynamicZero + 8 + XI_PlusMinus + XI_RatingWidth * Index + Index, XI_DrawHeight + ShowHere + XI_RatingHHS - 1, XI_RatingWidth - 3, XI_RatigxHigh - 2)
                                            e.Graphics.DrawRectangle(XI_ColorRating, RatingRectangle)
                                        Case Else
                                            ' Unfilled blocks are drawn only when XI_RatingBloks
                                            ' is on, with a lighter gradient (plus 5 to minus 5)
                                            ' and the same two outlines. Otherwise they are left
                                            ' blank.
                                            Select Case XI_RatingBloks
                                                Case True
                                                    Dim RatingRectangle As New Rectangle(XI_DynamicZero + 7 + XI_PlusMinus + XI_RatingWidth * Index + Index, XI_DrawHeight + ShowHere + XI_RatingHHS - 2, XI_RatingWidth - 1, XI_RatigxHigh - 0)
                                                    Dim RatingBackGround As New Drawing2D.LinearGradientBrush(RatingRectangle, Color.FromArgb(XI_ColorRating.Color.R + 5, XI_ColorRating.Color.G + 5, XI_ColorRating.Color.B + 5), Color.FromArgb(XI_ColorRating.Color.R - 5, XI_ColorRating.Color.G - 5, XI_ColorRating.Color.B - 5), Drawing2D.LinearGradientMode.Vertical)
                                                    e.Graphics.FillRectangle(RatingBackGround, RatingRectangle)
                                                    If RatingBackGround IsNot Nothing Then RatingBackGround.Dispose()
                                                    e.Graphics.DrawRectangle(RatingAliasPen, RatingRectangle)
                                                    RatingRectangle = New Rectangle(XI_DynamicZero + 8 + XI_PlusMinus + XI_RatingWidth * Index + Index, XI_DrawHeight + ShowHere + XI_RatingHHS - 1, XI_RatingWidth - 3, XI_RatigxHigh - 2)
                                                    e.Graphics.DrawRectangle(XI_ColorRating, RatingRectangle)
                                            End Select
                                    End Select
                                Next
                                If RatingAliasPen IsNot Nothing Then RatingAliasPen.Dispose()
                        End Select
                End Select
        End Select
        ' The paint arguments are disposed on every path that reaches this point, so a caller must
        ' not use e after the call unless the method returned through one of the early exits.
        e.Dispose()
    End Sub

End Class
