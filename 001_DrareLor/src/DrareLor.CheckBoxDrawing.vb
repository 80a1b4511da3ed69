' Paints the parts of each list row that sit beside the text: an icon, a scaled image and a check
' box. It also provides gradient fills for checks, controls and board rows, while the remaining
' methods set up the item background image, gate redraws and step a motion counter. Every row
' layout is picked from XI_DrawHeight minus XI_OverrideRowSpacing, with fixed offsets for heights
' of 16, 20, 24, 32, 48, 64 or 96 pixels. Pens and brushes held in fields are swapped through
' XI_ReplaceDisposable, which disposes the previous object. DrawCheckBox calls DrawCheckGradient
' before drawing its inner outline, because that call sets CheckInColor, the pen the outline uses;
' XI_ImageBackground ends through XI_Redraw, whose RedrawRelease flag stops nested redraws.
Imports System.Windows.Forms.ControlPaint
Imports System.Drawing.Drawing2D
Imports System.Media

Partial Public Class DrareLor
    Inherits UserControl

    ''' <summary>
    ''' Draws a 16 pixel icon at an offset within the row chosen by the row height. The icon comes
    ''' from a file or, when FileName holds an "{XRS}{" reference, from XI_ResourceSystem.
    ''' </summary>
    Private Sub DrawIcon(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal FileName As String, ByVal Left As Integer, ByVal Top As Integer, ByVal DrawIndex As Integer)
        ' A load or draw that throws skips to the next statement, so a bad icon leaves the row
        ' without an icon rather than stopping the paint.
        On Error Resume Next

        ' Narrow rows draw no icon: with XI_DrawMinWidth at 20, a flow of 21 exits and 22 draws.
        Select Case XI_DynamicFlow
            Case Is < (XI_DrawMinWidth + 2)
                Exit Sub
        End Select

        Dim XIIcon As New Icon(FileName, 16, 16)
        Select Case FileName.Contains("{XRS}{")
            Case True
                ' Example: "x{XRS}{Folder}" splits into "x" and "Folder}", and stripping every "}"
                ' leaves the key "Folder".
                Dim RS() As String = Split(FileName, "{XRS}{")
                Dim BaseFileName = Replace(RS(1), "}", "")
                XIIcon = XI_ResourceSystem.GetObject(BaseFileName)
        End Select
        ' The usable row height picks the offset, and XI_PlusMinus is set to 19 in every branch.
        ' At 24 the icon lands at Left + 5, Top + 5; heights not listed use Top + 3, the same as
        ' 20.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 16
                ' A 16 pixel row reloads the icon from FileName at 14 by 14, and the helper
                ' disposes the 16 pixel icon it replaces.
                XI_ReplaceDisposable(XIIcon, New Icon(FileName, 14, 14))
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 6, Top + 1)
            Case 20
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 3)
            Case 24
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 5)
            Case 32
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 9)
            Case 48
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 9)
            Case 64
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 9)
            Case 96
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 9)
            Case Else
                XI_PlusMinus = 19
                e.Graphics.DrawIcon(XIIcon, Left + 5, Top + 3)
        End Select
        ' The icon is disposed once drawn, whichever branch ran.
        XIIcon.Dispose()

    End Sub

    ''' <summary>
    ''' Draws an image file stretched into the cell. Narrow cells and rows 24 pixels high or less
    ''' are skipped.
    ''' </summary>
    Private Sub DrawImage(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal FileName As String, ByVal XILeft As Integer, ByVal XITop As Integer, ByVal XIWidth As Integer, ByVal XIIndex As Integer, ByVal XISelected As Boolean)
        On Error Resume Next

        Select Case XIWidth
            Case Is < (XI_DrawMinWidth + 2)
                Exit Sub
        End Select
        ' Only a 32 pixel row in one of the seven wave modes is inset: 4 pixels on the left and 8
        ' off the width, which leaves 4 on each side. Taller rows, and other modes, use the cell
        ' as given.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 16
                Exit Sub
            Case 20
                Exit Sub
            Case 24
                Exit Sub
            Case 32
                Select Case XI_DrawMode
                    Case "BreakWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "TopicsWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "SingleWave"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "CoolWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "GridWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "AreaWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                    Case "SoftWaves"
                        XILeft = XILeft + 4
                        XIWidth = XIWidth - 8
                End Select
        End Select

        Dim XIColorGrey As Pen = New Pen(Color.FromArgb(64, 64, 64))
        ' Example: XIWidth 100 and XI_ImageMarginWidth 10 give 81, so the image is drawn 80 wide
        ' at Left + 5, Top + 5. A row height of 48 with no spacing gives a drawn height of 39.
        Dim XIImgWidth As Integer = XIWidth - XI_ImageMarginWidth - 9
        ' A missing file draws nothing.
        Select Case IO.File.Exists(FileName)
            Case True
                Dim XIBitmap As New Bitmap(FileName)
                Select Case XISelected
                    Case False
                    Case True
                End Select
                e.Graphics.DrawImage(XIBitmap, XILeft + 5, XITop + 5, XIImgWidth - 1, XI_DrawHeight - 9 - XI_OverrideRowSpacing)
                ' A Bitmap built from a file keeps that file open until disposed, so it is
                ' released right after drawing.
                XIBitmap.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' Draws the check box of a row, and only in column 1. The box is a square with cut corners or,
    ''' when XI_CheckBoxEffect is set, a circle; either has a gradient fill, plus a glyph when
    ''' Checked.
    ''' </summary>
    Private Sub DrawCheckBox(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal Left As Integer, ByVal Top As Integer, ByVal DrawIndex As Integer, ByVal Checked As Boolean, ByVal Selected As Boolean, ByVal ColumnIndex As Integer)
        On Error Resume Next

        Select Case XI_DynamicFlow
            Case Is < (XI_DrawMinWidth + 2)
                Exit Sub
        End Select

        Select Case ColumnIndex
            Case 1
            Case Else
                Exit Sub
        End Select

        Dim XIFullIcon As Boolean = False
        Dim XIIconWidth As Integer = 12
        Dim XITopMargin As Integer = Top
        Dim XIMinusMargin As Integer = Top
        Dim XILeftMargin As Integer = Left + 7
        XI_PlusMinus = 19

        ' XITopMargin is the top of the 12 pixel box, XIMinusMargin the top of the check glyph,
        ' and XILeftMargin the glyph's x at Left + 9. Up to a height of 32 the box is centred: at
        ' 24 it spans Top + 6 to Top + 18, leaving 6 pixels each side. From 48 up it stays at Top
        ' + 10.
        Select Case XI_DrawHeight - XI_OverrideRowSpacing
            Case 16
                XIMinusMargin = XIMinusMargin - 1
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 2
                XIIconWidth = 12
            Case 20
                XIMinusMargin = XIMinusMargin + 1
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 4
                XIIconWidth = 12
            Case 24
                XIMinusMargin = XIMinusMargin + 4
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 6
                XIIconWidth = 12
            Case 32
                XIMinusMargin = XIMinusMargin + 7
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 10
                XIIconWidth = 12
            Case 48
                XIMinusMargin = XIMinusMargin + 7
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 10
                XIIconWidth = 12
            Case 64
                XIMinusMargin = XIMinusMargin + 7
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 10
                XIIconWidth = 12
            Case 96
                XIMinusMargin = XIMinusMargin + 7
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 10
                XIIconWidth = 12
            Case Else
                XIMinusMargin = XIMinusMargin + 1
                XILeftMargin = XILeftMargin + 2
                XITopMargin = Top + 4
                XIIconWidth = 12
        End Select

        ' Square style. The frame is the row colour, or the wave colour when selected, darkened by
        ' 25, so a row colour of 240 gives 215.
        Select Case XI_CheckBoxEffect
            Case False
                Select Case Selected
                    Case False
                        XI_ReplaceDisposable(CheckFrameColor, New Pen(Color.FromArgb(CheckGetRowColor.Color.R - 25, CheckGetRowColor.Color.G - 25, CheckGetRowColor.Color.B - 25), 1))
                        e.Graphics.DrawRectangle(CheckFrameColor, Left + 7, XITopMargin, XIIconWidth, XIIconWidth)
                        ' The four short diagonals run 2 pixels in from each corner in
                        ' CheckCornColor. With Left 0, XITopMargin 10 and width 12, the box spans
                        ' (7,10) to (19,22), and the lines are (7,10)-(9,12), (17,12)-(19,10),
                        ' (7,22)-(9,20) and (17,20)-(19,22).
                        e.Graphics.DrawLine(CheckCornColor, Left + 7, XITopMargin, Left + 9, XITopMargin + 2)
                        e.Graphics.DrawLine(CheckCornColor, Left + XIIconWidth + 5, XITopMargin + 2, Left + XIIconWidth + 7, XITopMargin)
                        e.Graphics.DrawLine(CheckCornColor, Left + 7, XITopMargin + XIIconWidth, Left + 9, XITopMargin + XIIconWidth - 2)
                        e.Graphics.DrawLine(CheckCornColor, Left + XIIconWidth + 5, XITopMargin + XIIconWidth - 2, Left + XIIconWidth + 7, XITopMargin + XIIconWidth)
                    Case True
                        XI_ReplaceDisposable(CheckFrameColor, New Pen(Color.FromArgb(CheckWaveColor.Color.R - 25, CheckWaveColor.Color.G - 25, CheckWaveColor.Color.B - 25), 1))
                        e.Graphics.DrawRectangle(CheckFrameColor, Left + 7, XITopMargin, XIIconWidth, XIIconWidth)
                        e.Graphics.DrawLine(CheckCornColor, Left + 7, XITopMargin, Left + 9, XITopMargin + 2)
                        e.Graphics.DrawLine(CheckCornColor, Left + XIIconWidth + 5, XITopMargin + 2, Left + XIIconWidth + 7, XITopMargin)
                        e.Graphics.DrawLine(CheckCornColor, Left + 7, XITopMargin + XIIconWidth, Left + 9, XITopMargin + XIIconWidth - 2)
                        e.Graphics.DrawLine(CheckCornColor, Left + XIIconWidth + 5, XITopMargin + XIIconWidth - 2, Left + XIIconWidth + 7, XITopMargin + XIIconWidth)
                End Select
                ' This call must come before the next line: it sets CheckInColor, which that line
                ' uses for the 10 pixel inner outline at Left + 8.
                DrawCheckGradient(Obj, e, "FillRectangle", Left + 8, XITopMargin + 1, XIIconWidth - 2, XIIconWidth - 2, XI_ColorTone, LinearGradientMode.ForwardDiagonal)
                e.Graphics.DrawRectangle(CheckInColor, Left + 8, XITopMargin + 1, XIIconWidth - 2, XIIconWidth - 2)
            ' Circle style: a 14 pixel circle, one pixel larger on each side than the square. It
            ' is filled first, then outlined over the fill in the row or wave colour darkened by
            ' 17. The selected outline goes through CheckSelectedColor instead of CheckFrameColor.
            Case True
                DrawCheckGradient(Obj, e, "FillEllipse", Left + 6, XITopMargin - 1, XIIconWidth + 2, XIIconWidth + 2, XI_ColorTone, LinearGradientMode.ForwardDiagonal)
                Select Case Selected
                    Case False
                        XI_ReplaceDisposable(CheckFrameColor, New Pen(Color.FromArgb(CheckGetRowColor.Color.R - 17, CheckGetRowColor.Color.G - 17, CheckGetRowColor.Color.B - 17), 1))
                        e.Graphics.DrawEllipse(CheckFrameColor, Left + 6, XITopMargin - 1, XIIconWidth + 2, XIIconWidth + 2)
                    Case True
                        XI_ReplaceDisposable(CheckSelectedColor, New Pen(Color.FromArgb(CheckWaveColor.Color.R - 17, CheckWaveColor.Color.G - 17, CheckWaveColor.Color.B - 17), 1))
                        e.Graphics.DrawEllipse(CheckSelectedColor, Left + 6, XITopMargin - 1, XIIconWidth + 2, XIIconWidth + 2)
                End Select
        End Select

        ' A checked box adds character code 155 in CheckFontStyle at the glyph position found
        ' above.
        Select Case Checked
            Case True
                e.Graphics.DrawString(Chr(155), CheckFontStyle, XI_ColorRowText.Brush, XILeftMargin, XIMinusMargin)
        End Select


    End Sub

    ''' <summary>
    ''' Fills a rectangle or ellipse with a gradient from BackColor darkened by 24 to XI_ColorBright
    ''' lightened by 22. As a side effect it replaces CheckInColor with XI_ColorBright lightened by
    ''' 20. Example with no correction: bright 200 and back 150 give a gradient from 126 to 222 and
    ''' a CheckInColor of 220.
    ''' </summary>
    Private Sub DrawCheckGradient(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal Code As String, ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal BackColor As Pen, ByVal LinearGradient As LinearGradientMode)
        On Error Resume Next

        ' A separate Pen holds the colour, so the shared XI_ColorBright object is not handed to
        ' CorrectColorLevels. A result of "1" swaps in grey 100, "2" swaps in grey 230, and
        ' anything else keeps the colour.
        Dim XILineColor As Pen = New Pen(Color.FromArgb(0, 0, 0), 1)
        XILineColor.Color = XI_ColorBright.Color
        Select Case CorrectColorLevels(XILineColor, 40, 240, 30, False)
            Case "1"
                XILineColor = New Pen(Color.FromArgb(100, 100, 100), 1)
            Case "2"
                XILineColor = New Pen(Color.FromArgb(230, 230, 230), 1)
        End Select
        Dim XIColor As Pen = New Pen(Color.FromArgb(0, 0, 0), 1)
        XIColor.Color = BackColor.Color
        Select Case CorrectColorLevels(XIColor, 40, 240, 15, False)
            Case "1"
                XIColor = New Pen(Color.FromArgb(100, 100, 100), 1)
            Case "2"
                XIColor = New Pen(Color.FromArgb(230, 230, 230), 1)
        End Select
        XI_ReplaceDisposable(CheckInColor, New Pen(Color.FromArgb(XILineColor.Color.R + 20, XILineColor.Color.G + 20, XILineColor.Color.B + 20), 1))
        Dim PDRectangle As New Rectangle(Left, Top, Width, Height)
        Dim PDGradientBrush As New LinearGradientBrush(PDRectangle, Color.FromArgb(XIColor.Color.R - 24, XIColor.Color.G - 24, XIColor.Color.B - 24), Color.FromArgb(XILineColor.Color.R + 22, XILineColor.Color.G + 22, XILineColor.Color.B + 22), LinearGradient)
        ' A Code other than these two draws nothing, but the brush is still disposed.
        Select Case Code
            Case "FillRectangle"
                e.Graphics.FillRectangle(PDGradientBrush, PDRectangle)
            Case "FillEllipse"
                e.Graphics.FillEllipse(PDGradientBrush, PDRectangle)
        End Select
        PDGradientBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Uses the same shape choice as DrawCheckGradient, with a gradient from BackColor lightened by
    ''' 5 to BackColor darkened by 15.
    ''' </summary>
    Private Sub DrawControlGradient(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal Code As String, ByVal Left As Integer, ByVal Top As Integer, ByVal Width As Integer, ByVal Height As Integer, ByVal BackColor As Pen, ByVal LinearGradient As LinearGradientMode, Optional ByVal XIRow As Boolean = False)
        On Error Resume Next

        Dim PDRectangle As New Rectangle(Left, Top, Width, Height)
        ' Color.FromArgb throws for a component outside 0 to 255. Components are therefore held
        ' within 0 to 255, so a back colour above 250 or below 15 still fills. Example: 200
        ' gives a gradient from 205 to 185.
        Dim PDGradientBrush As New LinearGradientBrush(PDRectangle, Color.FromArgb(Math.Min(BackColor.Color.R + 5, 255), Math.Min(BackColor.Color.G + 5, 255), Math.Min(BackColor.Color.B + 5, 255)), Color.FromArgb(Math.Max(BackColor.Color.R - 15, 0), Math.Max(BackColor.Color.G - 15, 0), Math.Max(BackColor.Color.B - 15, 0)), LinearGradient)
        Select Case Code
            Case "FillRectangle"
                e.Graphics.FillRectangle(PDGradientBrush, PDRectangle)
            Case "FillEllipse"
                e.Graphics.FillEllipse(PDGradientBrush, PDRectangle)
        End Select
        PDGradientBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Repaints the control, its two child panels, or both. RedrawRelease is cleared for the length
    ''' of the call, so a call that arrives while one is running returns at once, and nothing
    ''' redraws while RedrawRelease is False.
    ''' </summary>
    Private Sub XI_Redraw(ByVal BaseRefresh As Boolean, ByVal Invalidate As Boolean)
        ' Errors resume at the next statement, so RedrawRelease is set back to True at the end
        ' even if a repaint throws.
        On Error Resume Next
        Select Case RedrawRelease
            Case False
                Exit Sub
            Case True
                RedrawRelease = False
        End Select
        ' Refresh repaints at once, while Invalidate on the two panels only queues a paint.
        Select Case BaseRefresh
            Case True
                MyBase.Refresh()
        End Select
        Select Case Invalidate
            Case True
                BralerioHeads.Invalidate()
                BralerioItems.Invalidate()
        End Select
        RedrawRelease = True
    End Sub

    ''' <summary>
    ''' Sets the picture behind BralerioItems and the pens and flags used while it is shown, then
    ''' redraws if XI_NinkaUpdate is set.
    ''' </summary>
    Sub XI_ImageBackground(ByVal ImgFileName As String, ByVal ImgSizeMode As ImageLayout, Optional ByVal XIBackColor As Pen = Nothing, Optional ByVal XIGridColor As Pen = Nothing, Optional ByVal XIHighlight As Pen = Nothing, Optional ByVal XIFreeHead As Boolean = False, Optional ByVal XIGridSpread As Boolean = False, Optional ByVal XIWallGrid As Boolean = True, Optional ByVal XIActivateImage As Boolean = True)
        On Error Resume Next

        ' A missing file keeps the current image.
        Select Case IO.File.Exists(ImgFileName)
            Case True
                BralerioItems.BackgroundImageLayout = ImgSizeMode
                ' Bitmap.FromFile keeps its file open, so a copy goes on the panel and the loaded
                ' image is disposed. The previous background is disposed after the swap, unless it
                ' is the same object.
                Dim XIOldImage As Image = BralerioItems.BackgroundImage
                Dim XIFileImage As Image = System.Drawing.Bitmap.FromFile(ImgFileName)
                BralerioItems.BackgroundImage = New Bitmap(XIFileImage)
                XIFileImage.Dispose()
                If XIOldImage IsNot Nothing AndAlso XIOldImage IsNot BralerioItems.BackgroundImage Then XIOldImage.Dispose()
        End Select
        ' Turning the image off clears it, even one just loaded above.
        Select Case XIActivateImage
            Case False
                BralerioItems.BackgroundImageLayout = ImageLayout.None
                BralerioItems.BackgroundImage = Nothing
        End Select

        ' This assigns the same Pen object, not a copy. A spread grid takes a copy before its dash
        ' cap and style are set below, so XI_ColorGrid keeps its own style. XI_ColorImageHighLight
        ' shares XI_ColorHighlight until a custom highlight replaces it.
        XI_ColorImageGrid = XI_ColorGrid
        XI_ColorImageHighLight = XI_ColorHighlight
        Select Case XIGridSpread
            Case True
                XI_ColorImageGrid = CType(XI_ColorGrid.Clone(), Pen)
                XI_ColorImageGrid.DashCap = DashCap.Triangle
                XI_ColorImageGrid.DashStyle = DashStyle.Dash
        End Select

        ' XI_CustomColor decides each override: on 1 the passed colour is applied, and on 0 the
        ' current setting stays.
        Select Case XI_CustomColor(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B)
            Case 0
            Case 1
                XI_ColorImageGround.Color = XIBackColor.Color
                BralerioItems.BackColor = XIBackColor.Color
        End Select

        ' A new Pen starts solid, so the dash cap and style are set again when the grid is spread.
        Select Case XI_CustomColor(XIGridColor.Color.R, XIGridColor.Color.G, XIGridColor.Color.B)
            Case 0
            Case 1
                XI_ColorImageGrid = New Pen(Color.FromArgb(XIGridColor.Color.R - 0, XIGridColor.Color.G - 0, XIGridColor.Color.B - 0))
                Select Case XIGridSpread
                    Case True
                        XI_ColorImageGrid.DashCap = DashCap.Triangle
                        XI_ColorImageGrid.DashStyle = DashStyle.Dash
                End Select
        End Select

        ' Assigning a new Pen ends the sharing with XI_ColorHighlight, which is left unchanged.
        Select Case XI_CustomColor(XIHighlight.Color.R, XIHighlight.Color.G, XIHighlight.Color.B)
            Case 0
            Case 1
                XI_ColorImageHighLight = New Pen(Color.FromArgb(XIHighlight.Color.R - 0, XIHighlight.Color.G - 0, XIHighlight.Color.B - 0))
        End Select

        XI_FreeHead = XIFreeHead
        XI_WallGrid = XIWallGrid

        Select Case XIActivateImage
            Case False
                XI_DuneImage = False
            Case True
                XI_DuneImage = True
        End Select

        ' The redraw uses Refresh on the whole control, not Invalidate.
        Select Case XI_NinkaUpdate
            Case True
                XI_Redraw(True, False)
        End Select

    End Sub

    ''' <summary>
    ''' Fills a board, row or head rectangle. Unbound gives a flat fill. A bound row runs from 8
    ''' lighter to XI_OverrideRowGradient darker, and a bound head from 2 lighter to
    ''' XI_OverrideHeadGradient darker.
    ''' </summary>
    Private Sub DrawBoardGradient(ByVal Obj As Object, ByVal e As System.Windows.Forms.PaintEventArgs, ByVal XICode As String, ByVal XILeft As Integer, ByVal XITop As Integer, ByVal XIWidth As Integer, ByVal XIHeight As Integer, ByVal XIBackColor As Pen, ByVal LinearGradient As LinearGradientMode, Optional ByVal XIBound As Boolean = False, Optional ByVal XIHead As Boolean = False)
        On Error Resume Next

        Dim PDRectangle As New Rectangle(XILeft, XITop, XIWidth, XIHeight)
        Dim PDGradientBrush As New LinearGradientBrush(PDRectangle, Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B), Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B), LinearGradient)
        ' Shadow bands are XI_OverrideHeadGradient plus 5 darker, so back 200 with a head gradient
        ' of 10 gives 185.
        Dim PDShadowColor As New Pen(Color.FromArgb(XIBackColor.Color.R - XI_OverrideHeadGradient - 5, XIBackColor.Color.G - XI_OverrideHeadGradient - 5, XIBackColor.Color.B - XI_OverrideHeadGradient - 5))

        ' Each replacement disposes the brush it supersedes, including the first one built above.
        Select Case XIBound
            Case False
                XI_ReplaceDisposable(PDGradientBrush, New LinearGradientBrush(PDRectangle, Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B), Color.FromArgb(XIBackColor.Color.R, XIBackColor.Color.G, XIBackColor.Color.B), LinearGradient))
            Case True
                Select Case XIHead
                    Case False
                        XI_ReplaceDisposable(PDGradientBrush, New LinearGradientBrush(PDRectangle, Color.FromArgb(XIBackColor.Color.R + 8, XIBackColor.Color.G + 8, XIBackColor.Color.B + 8), Color.FromArgb(XIBackColor.Color.R - XI_OverrideRowGradient, XIBackColor.Color.G - XI_OverrideRowGradient, XIBackColor.Color.B - XI_OverrideRowGradient), LinearGradient))
                    Case True
                        XI_ReplaceDisposable(PDGradientBrush, New LinearGradientBrush(PDRectangle, Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2), Color.FromArgb(XIBackColor.Color.R - XI_OverrideHeadGradient, XIBackColor.Color.G - XI_OverrideHeadGradient, XIBackColor.Color.B - XI_OverrideHeadGradient), LinearGradient))
                End Select
        End Select

        Select Case XICode
            Case "FillRectangle"
                Select Case XIHead
                    Case False
                        ' XI_OverrideBoardStyle skips the fill of a row but not its shadows.
                        Select Case XI_OverrideBoardStyle
                            Case False
                                e.Graphics.FillRectangle(PDGradientBrush, PDRectangle)
                        End Select
                        ' Shadow 1 is a 5 pixel band at the top, 2 a band at the bottom, and 3
                        ' both, with a 4 pixel bottom band. Each band is inset 5 pixels per side.
                        ' With Left 0, width 100, top 40 and height 24, style 2 fills 90 by 5 at
                        ' (5,59).
                        Select Case XI_OverrideRowShadow
                            Case 1
                                e.Graphics.FillRectangle(PDShadowColor.Brush, XILeft + 5, XITop, XIWidth - 10, 5)
                            Case 2
                                e.Graphics.FillRectangle(PDShadowColor.Brush, XILeft + 5, XITop + XIHeight - 5, XIWidth - 10, 5)
                            Case 3
                                e.Graphics.FillRectangle(PDShadowColor.Brush, XILeft + 5, XITop, XIWidth - 10, 5)
                                e.Graphics.FillRectangle(PDShadowColor.Brush, XILeft + 5, XITop + XIHeight - 5, XIWidth - 10, 4)
                        End Select
                    Case True
                        Select Case XI_OverrideBoardStyle
                            Case False
                                e.Graphics.FillRectangle(PDGradientBrush, PDRectangle)
                                Select Case XIBound
                                    Case True
                                        ' The lower half of a bound head gets a second gradient.
                                        ' Height 24 gives 24 / 2 - 1 = 11, so the band starts at y
                                        ' 12 and is 24 - 11 - 3 = 10 high; its y is counted from
                                        ' 0, not from XITop.
                                        Dim XI_Height As Integer = XIHeight / 2 - 1
                                        PDRectangle = New Rectangle(XILeft, 2, XIWidth, 1)
                                        XI_ReplaceDisposable(PDGradientBrush, New LinearGradientBrush(PDRectangle, Color.FromArgb(XIBackColor.Color.R - 12, XIBackColor.Color.G - 12, XIBackColor.Color.B - 12), Color.FromArgb(XIBackColor.Color.R + 2, XIBackColor.Color.G + 2, XIBackColor.Color.B + 2), LinearGradient))
                                        e.Graphics.FillRectangle(PDGradientBrush, XILeft, XI_Height + 1, XIWidth, XIHeight - XI_Height - 3)
                                End Select

                        End Select

                End Select
            ' An ellipse takes the chosen brush and gets no shadow.
            Case "FillEllipse"
                e.Graphics.FillEllipse(PDGradientBrush, PDRectangle)
        End Select
        PDGradientBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Swaps a field or variable for a new disposable and disposes the old one only after the swap,
    ''' so the target never points at a disposed object. An old value of Nothing, or the same
    ''' instance passed again, is not disposed.
    ''' </summary>
    Private Sub XI_ReplaceDisposable(Of T As {Class, IDisposable})(ByRef Target As T, ByVal NewValue As T)
        Dim XIOld As T = Target
        Target = NewValue
        If XIOld IsNot Nothing AndAlso XIOld IsNot NewValue Then XIOld.Dispose()
    End Sub

    Private Sub TmMotion_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmMotion.Tick
        On Error Resume Next

        ' The animation runs only for setup "A", with a row selected, while TmScroll is stopped
        ' and BralerioTeck is hidden. Every tick that passes these checks repaints the items.
        Select Case XISetupAssistent
            Case "A"
            Case Else
                Exit Sub
        End Select
        Select Case SelectedIndex
            Case Is = -1
                Exit Sub
        End Select
        Select Case TmScroll.Enabled
            Case True
                Exit Sub
        End Select
        Select Case BralerioTeck.Visible
            Case True
                Exit Sub
        End Select

        ' Without pulse, the counter steps from 0 to 6 and wraps to 0, giving seven frames. With
        ' pulse it toggles between 0 and 4; values 1 to 3, and any unlisted value such as 5 or 6,
        ' stay as they are.
        Select Case XI_MotionPulse
            Case False
                Select Case XI_MotionCount
                    Case 0
                        XI_MotionCount = 1
                    Case 1
                        XI_MotionCount = 2
                    Case 2
                        XI_MotionCount = 3
                    Case 3
                        XI_MotionCount = 4
                    Case 4
                        XI_MotionCount = 5
                    Case 5
                        XI_MotionCount = 6
                    Case 6
                        XI_MotionCount = 0
                End Select
            Case True
                Select Case XI_MotionCount
                    Case 0
                        XI_MotionCount = 4
                    Case 1, 2, 3
                    Case 4
                        XI_MotionCount = 0
                End Select
        End Select
        BralerioItems.Invalidate()

    End Sub

End Class
