' Configures a list-style UserControl. XI_SystemBasic stores style, row-height, paging and
' drag-drop settings and then lays out and redraws the control. XI_HeadsCreate appends one
' tab-separated column entry to ColumnColl per call, XI_HeadsClear empties that collection, and
' XI_HeadsBuild makes the collected heads live and triggers layout. The string flags
' XIThemesAssistent, XISetupAssistent and XIHeadAssistent track which steps have run, so calling
' the head methods out of order quietly runs the missing step with default arguments. Every method
' uses On Error Resume Next, so a failing statement is skipped instead of stopping the call.
Option Explicit On

Partial Public Class DrareLor
    Inherits UserControl

    '"""""Styling working mode""""


    '%%%%%%DrareLor%%%%%%
    '-----------------------------------------------------------------------''
    '%%%%%%DrareLor%%%%%%
    '-----------------------------------------------------------------------'

    '-----------------------------------------------------------------------'

    Private WithEvents BralerioControl As Panel, BralerioHeads As PictureBox
    ''' <summary>
    ''' BralerioItems gets its AllowDrop value from the drop flags in XI_SystemBasic, and TmFocus is
    ''' started at the end of that method with a 10 ms interval.
    ''' </summary>
    Private WithEvents BralerioItems As PictureBox, TmFocus As Timer
    '----------------------------------------------------------------------------------------'

    Public Sub XI_SystemBasic(Optional ByVal StyleMode As String = "CoolCube" _
                                    , Optional ByVal StyleHeight As Integer = 20 _
                                    , Optional ByVal ShowPerPage As Integer = 50 _
                                    , Optional ByVal DisableHeads As Boolean = False _
                                    , Optional ByVal HeadsClickable As Boolean = True _
                                    , Optional ByVal DisableControls As Boolean = False _
                                    , Optional ByVal DisableDetails As Boolean = False _
                                    , Optional ByVal DisablePages As Boolean = False _
                                    , Optional ByVal Scrollable As Boolean = True _
                                    , Optional ByVal MultiSelect As Boolean = False _
                                    , Optional ByVal AllowRowDrop As Boolean = False _
                                    , Optional ByVal AllowFileDrop As Boolean = False _
                                    , Optional ByVal IconSpacing As Boolean = False _
                                    , Optional ByVal TrackSelected As Boolean = False _
                                    , Optional ByVal EnableMenu As Boolean = False _
                                    , Optional ByVal EnableGrid As Boolean = True _
                                    , Optional ByVal EnableSmoothly As Boolean = True _
                                    , Optional ByVal HighlightColumn As Boolean = False _
                                    , Optional ByVal HighlightIndex As Boolean = False _
                                    , Optional ByVal RowAirMargin As Integer = 0)

        ' Any failing statement below is skipped and the rest still runs, so the settings it would
        ' have made keep their previous values.
        On Error Resume Next


        'Package Validation
        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select


        'Resources Validation
        Select Case XIThemesAssistent
            Case "A"
            ' The empty Case "A" branch does nothing, so XI_ThemesBasic runs with this fixed
            ' argument set only while XIThemesAssistent holds any other value; every public head
            ' method repeats the same check.
            Case Else : XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, True, True, Nothing, "2", False, False, False, False, False, False, False, False, 0, 0, 0, 0, Nothing)
        End Select

        'Check StyleMode
        Select Case StyleMode
            ' A non-empty unknown name is handled by the Case Else of the style Select below,
            ' which also resolves to CoolCube.
            Case "" : StyleMode = "CoolCube"
        End Select

        'Set XIPropertyCustomization
        XI_HeadsDisable = DisableHeads : XI_ControlsDisable = DisableControls
        XI_InfoDisable = DisableDetails : XI_PagesDisable = DisablePages
        XI_Scrollable = Scrollable : XI_IconSpacing = IconSpacing : XI_TrackSelected = TrackSelected
        XI_EnableMenu = EnableMenu : XI_EnableGrid = EnableGrid : XI_HighQuality = EnableSmoothly
        ' The property names differ from the arguments here: MultiSelect is stored in
        ' CanMultiSelect and HeadsClickable in CanHeadClick, just as EnableSmoothly went to
        ' XI_HighQuality above.
        CanMultiSelect = MultiSelect : CanHeadClick = HeadsClickable
        XI_HighlightColumn = HighlightColumn : XI_HighlightIndex = HighlightIndex
        XI_RowDrop = AllowRowDrop : XI_FileDrop = AllowFileDrop


        'DragDrop Engine
        Select Case XI_RowDrop
            ' This Select sets AllowDrop from row drop alone, and the file-drop Select after it
            ' can only switch it on, so it must run second; for example, AllowRowDrop False with
            ' AllowFileDrop True ends with AllowDrop True.
            Case False : BralerioItems.AllowDrop = False
            Case True : BralerioItems.AllowDrop = True
        End Select
        Select Case XI_FileDrop
            Case True : BralerioItems.AllowDrop = True
        End Select


        'Make XIStyles
        Select Case UCase(StyleMode)
            '-------- ShadeStyles --------- '
            Case UCase("ShadeCube") : XI_DrawMode = "ShadeCube" : XI_RoundRows = False
            ' Both sides are upper-cased, so "shadegrid" matches this case, yet XI_DrawMode always
            ' receives the canonical spelling; XI_CheckStyle depends on that because it compares
            ' case-sensitively.
            Case UCase("ShadeGrid") : XI_DrawMode = "ShadeGrid" : XI_RoundRows = False
            '-------- CaseyStyles --------- '
            Case UCase("CaseyWaves") : XI_DrawMode = "CaseyWaves" : XI_RoundRows = True
            Case UCase("CaseyReas") : XI_DrawMode = "CaseyReas" : XI_RoundRows = False
            Case UCase("CaseyGrid") : XI_DrawMode = "CaseyGrid" : XI_RoundRows = False
            Case UCase("CaseyClassic") : XI_DrawMode = "CaseyClassic" : XI_RoundRows = False
            Case UCase("CaseyAffleck") : XI_DrawMode = "CaseyAffleck" : XI_RoundRows = False
            '-------- WaveStyles --------- '
            Case UCase("BreakWaves") : XI_DrawMode = "BreakWaves" : XI_RoundRows = True
            Case UCase("TopicsWaves") : XI_DrawMode = "TopicsWaves" : XI_RoundRows = True
            Case UCase("QuoteCube") : XI_DrawMode = "QuoteCube" : XI_RoundRows = False
            Case UCase("QuotePush") : XI_DrawMode = "QuotePush" : XI_RoundRows = False
            Case UCase("QuoteShock") : XI_DrawMode = "QuoteShock" : XI_RoundRows = False
            Case UCase("SoftCube") : XI_DrawMode = "SoftCube" : XI_RoundRows = True
            Case UCase("SoftChaos") : XI_DrawMode = "SoftChaos" : XI_RoundRows = True
            Case UCase("CoolCube") : XI_DrawMode = "CoolCube" : XI_RoundRows = False
            Case UCase("GridCube") : XI_DrawMode = "GridCube" : XI_RoundRows = False
            Case UCase("CubeLine") : XI_DrawMode = "CubeLine" : XI_RoundRows = False
            Case UCase("GridCast") : XI_DrawMode = "GridCast" : XI_RoundRows = False
            Case UCase("SingleWave") : XI_DrawMode = "SingleWave" : XI_RoundRows = True
            Case UCase("CubeStone") : XI_DrawMode = "CubeStone" : XI_RoundRows = False
            Case UCase("CoolWaves") : XI_DrawMode = "CoolWaves" : XI_RoundRows = True
            Case UCase("GridWaves") : XI_DrawMode = "GridWaves" : XI_RoundRows = True
            Case UCase("AreaJazz") : XI_DrawMode = "AreaJazz" : XI_RoundRows = True
            Case UCase("AreaSoul") : XI_DrawMode = "AreaSoul" : XI_RoundRows = True
            Case UCase("AreaClub") : XI_DrawMode = "AreaClub" : XI_RoundRows = True
            Case UCase("SoftWaves") : XI_DrawMode = "SoftWaves" : XI_RoundRows = True
            Case UCase("CityWaves") : XI_DrawMode = "CityWaves" : XI_RoundRows = True
            Case UCase("VeloWaves") : XI_DrawMode = "VeloWaves" : XI_RoundRows = True
            Case UCase("NorthWaves") : XI_DrawMode = "NorthWaves" : XI_RoundRows = True
            Case UCase("WaveChaos") : XI_DrawMode = "WaveChaos" : XI_RoundRows = True
            Case UCase("PowerGrid") : XI_DrawMode = "PowerGrid" : XI_RoundRows = False
            '-------- ErrorStyle --------- '
            Case Else : XI_DrawMode = "CoolCube" : XI_RoundRows = False
        End Select

        ' XI_StyleName takes the resolved mode, so it never holds the raw or unknown argument
        ' text.
        XI_StyleName = XI_DrawMode
        'Get valid RowShows
        Select Case ShowPerPage
            ' Only values above 50 are capped; zero and negative counts pass through unchanged,
            ' and 80 becomes 50.
            Case Is > 50 : XI_RowsShows = 50
            Case Else : XI_RowsShows = ShowPerPage
        End Select

        ' With XI_OverrideShows the value is recomputed from ShowPerPage under a cap of 99, so 80
        ' stays 80 and 120 becomes 99.
        Select Case XI_OverrideShows
            Case True
                Select Case ShowPerPage
                    Case Is > 99 : XI_RowsShows = 99
                    Case Else : XI_RowsShows = ShowPerPage
                End Select
        End Select


        ' Only the listed heights are accepted and any other, such as 18, becomes 20; for 48, 64
        ' and 96, XI_CheckStyle reads XI_DrawMode, so the style Select above must run first. For
        ' example, 64 with CoolWaves ends at 32, while 64 with CoolCube stays 64.
        Select Case StyleHeight
            Case Is = 16 : XI_DrawHeight = 16
            Case Is = 20 : XI_DrawHeight = 20
            Case Is = 24 : XI_DrawHeight = 24
            Case Is = 32 : XI_DrawHeight = 32
            Case Is = 48 : XI_DrawHeight = 48 : XI_CheckStyle()
            Case Is = 64 : XI_DrawHeight = 64 : XI_CheckStyle()
            Case Is = 96 : XI_DrawHeight = 96 : XI_CheckStyle()
            Case Else : XI_DrawHeight = 20
        End Select

        ' Afterwards the margin is always an even number from 0 to 10: negatives become 0, odd
        ' values 1 to 9 round up to the next even number, values above 10 become 10, and even
        ' values pass through.
        Select Case RowAirMargin
            Case Is < 0 : RowAirMargin = 0
            Case Is = 1 : RowAirMargin = 2
            Case Is = 3 : RowAirMargin = 4
            Case Is = 5 : RowAirMargin = 6
            Case Is = 7 : RowAirMargin = 8
            Case Is = 9 : RowAirMargin = 10
            Case Is > 10 : RowAirMargin = 10
        End Select

        XI_OverrideRowSpacing = RowAirMargin
        ' Math.Round rounds halves to even by default. For example, StyleHeight 20 with
        ' RowAirMargin 5 gives margin 6, draw height 26, XI_RowSpacingMargin 3 and
        ' XI_RowSpacingStatic Round(1.5) = 2, while margin 2 gives 1 and Round(0.5) = 0.
        XI_DrawHeight = XI_DrawHeight + Math.Round(XI_OverrideRowSpacing)
        XI_RowSpacingMargin = Math.Round(XI_OverrideRowSpacing / 2)
        XI_RowSpacingStatic = Math.Round(XI_RowSpacingMargin / 2)

        Select Case RowAirMargin
            ' A margin of 6 gives a head height of 28; a margin of 2 gives 24, the same as no
            ' margin.
            Case Is = 0 : BralerioHeads.Height = 24
            Case Else : BralerioHeads.Height = 22 + RowAirMargin
        End Select

        'Draw all buttons
        BralerioControl.Visible = True

        'Select Extra Controls
        CheckFlagControls()

        'Center Board Controls
        CheckBoardControl()

        'Center Page Controls
        CheckPagesControl()
        ' These layout helpers run only after every setting above has been stored.
        CheckInfoControl()

        'Center Heads Controls
        CheckHeadsControl()

        'Keep Actual Graphix
        XI_VariousGraphics()
        ' After this redraw, XISetupAssistent becomes "A", the value that XI_HeadsCreate,
        ' XI_HeadsClear and XI_HeadsBuild test so they do not call this method again with default
        ' arguments.
        XI_Redraw(True, False)


        'Complete Mode
        XISetupAssistent = "A"

        'ErrorRecover
        TmFocus.Interval = 10
        ' Timer intervals are in milliseconds.
        TmFocus.Enabled = True
    End Sub


    '@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@@
    Private Sub XI_CheckStyle()

        On Error Resume Next

        ' Called only for heights 48, 64 and 96, this caps the height at 32 for every round-row
        ' style except SoftCube and SoftChaos, while all other styles keep the larger height.
        Select Case XI_DrawMode
            Case "CaseyWaves" : XI_DrawHeight = 32
            Case "BreakWaves" : XI_DrawHeight = 32
            Case "TopicsWaves" : XI_DrawHeight = 32
            Case "SingleWave" : XI_DrawHeight = 32
            Case "CoolWaves" : XI_DrawHeight = 32
            Case "GridWaves" : XI_DrawHeight = 32
            Case "AreaJazz" : XI_DrawHeight = 32
            Case "AreaSoul" : XI_DrawHeight = 32
            Case "AreaClub" : XI_DrawHeight = 32
            Case "SoftWaves" : XI_DrawHeight = 32
            Case "CityWaves" : XI_DrawHeight = 32
            Case "VeloWaves" : XI_DrawHeight = 32
            Case "NorthWaves" : XI_DrawHeight = 32
            Case "WaveChaos" : XI_DrawHeight = 32
        End Select

    End Sub


    '*******************************************************************************
    Public Sub XI_HeadsCreate(Optional ByVal XIHeadLeft As Integer = 0 _
                                      , Optional ByVal XIHeadWidth As Integer = 0 _
                                      , Optional ByVal XIHeadText As String = "" _
                                      , Optional ByVal XIFontName As String = "Arial" _
                                      , Optional ByVal XIHeadFontSize As Single = 8.25 _
                                      , Optional ByVal XIHeadFontStyle As FontStyle = FontStyle.Regular _
                                      , Optional ByVal XIRowFontSize As Single = 8.25 _
                                      , Optional ByVal XIHeadAlignment As Integer = 1 _
                                      , Optional ByVal XIRowAlignment As Integer = 1 _
                                      , Optional ByVal XIHeadMargin As Integer = 0 _
                                      , Optional ByVal XIRowMargin As Integer = 0 _
                                      , Optional ByVal XIHeadIcon As String = "FileName")


        On Error Resume Next
        Dim XIHMargin As String, XIMargin As Integer, XITextFormat As TextFormatFlags, XIRTextFormat As TextFormatFlags

        'Resources Validation
        Select Case XIThemesAssistent
            Case "A"
            Case Else : XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, True, True, Nothing, "2", False, False, False, False, False, False, False, False, 0, 0, 0, 0, Nothing)
        End Select

        'Quality Validation
        Select Case XISetupAssistent
            Case "A"
            ' The arguments passed equal this method's own defaults, so a control set up
            ' implicitly looks the same as one set up by a bare XI_SystemBasic() call.
            Case Else : XI_SystemBasic("CoolCube", 20, 50, False, True, False, False, False, True, False, False, False, False, False, False, True, True, False, False, 0)
        End Select


        Select Case XIHeadAssistent
            Case "A"
            ' XI_HeadsClear sets XIHeadAssistent to "A" and XI_HeadsBuild sets it to "B", so the
            ' first XI_HeadsCreate after a build empties ColumnColl and starts a new column set,
            ' and later calls append to it.
            Case Else : XI_HeadsClear(False)
        End Select


        'Validate SubStrings
        Select Case XIHeadText
            Case Is = "" : XIHeadText = ""
        End Select

        Select Case ColumnColl.Count
            ' XI_HeadsClear does not reset XIHeadsCount, so this reset on an empty collection
            ' makes the first head of a new set number 1.
            Case 0 : XIHeadsCount = 0 : ColumnColl.Clear()
            Case Else
        End Select

        Select Case XI_OverrideHeads
            ' Without the override, XI_HeadsPerBoard keeps whatever value it already holds.
            Case True : XI_HeadsPerBoard = 9
            Case Else
        End Select

        Select Case ColumnColl.Count
            ' The test is strictly greater and runs before adding, so with a limit of 9 an entry
            ' is still added while the count is 0 to 9, and the call that finds 10 entries exits.
            Case Is > XI_HeadsPerBoard : Exit Sub
        End Select

        ' The counter advances only after the limit check, so a rejected call uses no number; the
        ' value becomes the first field of the entry.
        XIHeadsCount = XIHeadsCount + 1

        'Validate ColumnFont
        Select Case Math.Round(XIHeadFontSize)
            ' Sizes are compared after rounding: 5.4 rounds to 5 and becomes 6.25, 9.4 rounds to 9
            ' and is kept, and 9.5 rounds to 10 and becomes 9.25.
            Case Is < 6 : XIHeadFontSize = 6.25
            Case Is > 9 : XIHeadFontSize = 9.25
        End Select

        Select Case Math.Round(XIRowFontSize)
            Case Is < 6 : XIRowFontSize = 6.25
            Case Is > 9 : XIRowFontSize = 9.25
        End Select

        Select Case XI_DrawHeight
            Case Is = 16
                ' XI_DrawHeight already includes the row air margin, so this tighter cap applies
                ' only to StyleHeight 16 with no margin; for example, a row size of 9 becomes
                ' 8.25.
                Select Case Math.Round(XIRowFontSize)
                    Case Is < 6 : XIRowFontSize = 6.25
                    Case Is > 8 : XIRowFontSize = 8.25
                End Select
        End Select

        'Set TextAlignment
        XITextFormat = 0
        Select Case XIHeadAlignment
            Case Is = 1 : XITextFormat = TextFormatFlags.Default
            Case Is = 2 : XITextFormat = TextFormatFlags.HorizontalCenter
            Case Is = 3 : XITextFormat = TextFormatFlags.Right
            ' TextFormatFlags.Default is zero, so values 1 and any unlisted value both give the
            ' default left alignment.
            Case Else : XITextFormat = TextFormatFlags.Default
        End Select

        'Set RowAlignment
        XIRTextFormat = 0
        ' Without a Case Else, an unlisted value leaves the zero set above, which equals Default,
        ' so it acts like 1.
        Select Case XIRowAlignment
            Case Is = 1 : XIRTextFormat = TextFormatFlags.Default
            Case Is = 2 : XIRTextFormat = TextFormatFlags.HorizontalCenter
            Case Is = 3 : XIRTextFormat = TextFormatFlags.Right
        End Select


        Dim OldRowFont As Font = RowFont : Dim OldOptionalFont As Font = OptionalFontStyle
        RowFont = New Font(XIFontName, XIRowFontSize, FontStyle.Regular, GraphicsUnit.Point)
        ' RowFont is one shared field, so the last XI_HeadsCreate call decides the row font for
        ' all columns; the old instance is disposed only after the new one is in place and only
        ' when it is a different object.
        If OldRowFont IsNot Nothing AndAlso OldRowFont IsNot RowFont Then OldRowFont.Dispose()
        'OptionalFontStyle
        OptionalFontStyle = New Font(XIFontName, XIRowFontSize, FontStyle.Regular, GraphicsUnit.Point)
        If OldOptionalFont IsNot Nothing AndAlso OldOptionalFont IsNot OptionalFontStyle Then OldOptionalFont.Dispose()
        XI_SpecialFontName = XIFontName


        ' A plain icon path is kept only when the file exists, and otherwise becomes "{NHIC}"; the
        ' "{XRS}{name}" form is looked up in XI_ResourceSystem only while XI_ResourceSetup is
        ' True.
        Select Case XIHeadIcon.Contains("{XRS}{")
            Case False
                'Normal (file) situation
                Select Case IO.File.Exists(XIHeadIcon)
                    Case False : XIHeadIcon = "{NHIC}"
                End Select
            Case True
                Select Case XI_ResourceSetup
                    Case False : XIHeadIcon = "{NHIC}"
                    Case True
                        Dim XIIcoFile As String, XICKon As String
                        XICKon = XIHeadIcon
                        XICKon = Replace(XICKon, "{XRS}{", "")
                        XICKon = Replace(XICKon, "}", "")
                        ' The markers and extension are stripped to get the lookup key, so
                        ' "{XRS}{Arrow.ico}" becomes "Arrow".
                        XICKon = Replace(XICKon, ".ico", "")
                        Select Case XICKon
                            Case Is = "" : XIHeadIcon = "{NHIC}"
                        End Select
                        XIIcoFile = XI_ResourceSystem.GetObject(XICKon).ToString
                        Select Case XIIcoFile
                            Case Is = "" : XIHeadIcon = "{NHIC}"
                            ' On a successful lookup, only ".ico" is removed and the markers stay,
                            ' so the stored icon reads "{XRS}{Arrow}".
                            Case Else : XIHeadIcon = Replace(XIHeadIcon, ".ico", "")
                        End Select
                End Select
        End Select


        ' XI_HeadStatic sums the widths of all heads added since the last XI_HeadsClear, so widths
        ' 100 and 80 give 180.
        XI_HeadStatic = XI_HeadStatic + XIHeadWidth
        ' XI_HeadsBuild later overwrites this counter with ColumnColl.Count.
        XI_HeadsCount = XI_HeadsCount + 1

        XIMargin = Val(XIHeadWidth)

        ' The integer margin becomes text with any minus sign removed, and a zero margin becomes
        ' the default 4.
        XIHMargin = Replace(XIHeadMargin, "-", "")
        Select Case Val(XIHMargin)
            Case Is = 0 : XIHMargin = 4
        End Select

        ' The sign of XIHeadMargin picks the formula. With width 100, margin 0 gives 100-4-4-8 =
        ' 84, margin 10 gives 72, and margin -3 gives a fixed 100-9 = 91.
        Select Case Strings.Left(XIHeadMargin, 1)
            Case Is = "-" : XIMargin = Val(XIHeadWidth) - 9
            Case Else : XIMargin = Val(XIHeadWidth) - Val(XIHMargin) - Val(XIHMargin) - 8
        End Select

        ' Each entry holds 14 tab-separated fields in this order: number, left, width, text, font
        ' name, head size, head style, row size, head format, row format, head margin, row margin,
        ' icon and text width; a tab inside the head text would shift every later field.
        ColumnColl.Add(XIHeadsCount & vbTab & XIHeadLeft & vbTab & XIHeadWidth & vbTab & XIHeadText & vbTab & XIFontName & vbTab & XIHeadFontSize & vbTab & CInt(XIHeadFontStyle) & vbTab & XIRowFontSize & vbTab & CInt(XITextFormat) & vbTab & CInt(XIRTextFormat) & vbTab & XIHeadMargin & vbTab & XIRowMargin & vbTab & XIHeadIcon & vbTab & CInt(XIMargin))

    End Sub
    '*******************************************************************************

    '*************************************************************************'
    Public Sub XI_HeadsClear(Optional ByVal XIUpdateClearings As Boolean = False)

        On Error Resume Next


        'Resources Validation
        Select Case XIThemesAssistent
            Case "A"
            Case Else : XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, True, True, Nothing, "2", False, False, False, False, False, False, False, False, 0, 0, 0, 0, Nothing)
        End Select

        'Quality Validation
        Select Case XISetupAssistent
            Case "A"
            ' The same implicit setup as in XI_HeadsCreate runs here, so clearing heads before any
            ' setup still configures the control.
            Case Else : XI_SystemBasic("CoolCube", 20, 50, False, True, False, False, False, True, False, False, False, False, False, False, True, True, False, False, 0)
        End Select

        ColumnColl.Clear()
        XI_HeadStatic = 0
        XI_HeadsCount = 0
        ' Setting "A" here is what lets the following XI_HeadsCreate calls append instead of
        ' clearing again.
        XIHeadAssistent = "A"

        Select Case XIUpdateClearings
            ' XI_HeadsCreate passes False, so its implicit clear does not redraw.
            Case True : XI_Redraw(False, True)
        End Select


    End Sub
    '*************************************************************************'

    '"""""""""'''"""""""""""""''""""""""""""""""''""""""""""""""""""""'
    Public Sub XI_HeadsBuild(Optional ByVal DynamicResize As Boolean = False)

        On Error Resume Next

        'Package Check
        Select Case WakeAcademic
            Case True : XI_Registered("")
        End Select


        'Resources Validation
        Select Case XIThemesAssistent
            Case "A"
            Case Else : XI_ThemesBasic(Nothing, Nothing, Nothing, Nothing, Nothing, True, True, Nothing, "2", False, False, False, False, False, False, False, False, 0, 0, 0, 0, Nothing)
        End Select

        'Quality Validation
        Select Case XISetupAssistent
            Case "A"
            Case Else : XI_SystemBasic("CoolCube", 20, 50, False, True, False, False, False, True, False, False, False, False, False, False, True, True, False, False, 0)
        End Select


        Select Case XIHeadAssistent
            Case "A"
            ' After one build, XIHeadAssistent is "B", so calling XI_HeadsBuild again with no
            ' XI_HeadsClear or XI_HeadsCreate in between empties ColumnColl before the count below
            ' is taken.
            Case Else : XI_HeadsClear(False)
        End Select


        'Set XIPropertysValues
        XI_DynamicResize = DynamicResize

        'Update HeadsCount
        XI_HeadsCount = ColumnColl.Count

        'Update Control
        BralerioHeads.Invalidate()
        ' Invalidate only queues a repaint of both picture boxes, and the count above is taken
        ' from the collection, so it matches the entries that were actually stored.
        BralerioItems.Invalidate()

        'Update busy heads
        XIHeadAssistent = "B"


        'Center Heads Controls
        CheckHeadsControl()

        'Adjust Height
        CheckFlagHeight()

        'Center Board Controls
        CheckFlagControls()

        GetPageInfo()

    End Sub
    '"""""""""'''"""""""""""""''""""""""""""""""''""""""""""""""""""""'


    '£%@$£%@$$$ %%%%% %%%%%% %%%%%% %%%%% $$$@@@@@@@@##########@@$$$$$$$$'
    Public Sub XI_Rating(Optional ByVal ShowAllBloks As Boolean = True, Optional ByVal XIHeadIndex As Integer = 0 _
                               , Optional ByVal AutoSpring As Boolean = True, Optional ByVal BlockWidth As Integer = 10 _
                               , Optional ByVal ColorEffect As Boolean = False, Optional ByVal BlockColor As Pen = Nothing)


        On Error Resume Next
        Dim XIRGB As String

        Select Case ColumnColl.Count
            Case Is < 0 : Exit Sub
            ' An index past the end is clamped to the head count, so with 5 heads an index of 8
            ' becomes 5; negative indexes pass through unchanged.
            Case Is < XIHeadIndex : XIHeadIndex = ColumnColl.Count
        End Select

        ' With the default Nothing pen, reading BlockColor.Color raises an error and the
        ' assignment is skipped, so XIRGB stays Nothing, which compares equal to "" below and sets
        ' XI_OwnRatingColor to False; a real pen gives text such as "255, 0, 0".
        XIRGB = BlockColor.Color.R & ", " & BlockColor.Color.G & ", " & BlockColor.Color.B

        Select Case XIRGB
            Case Is = "" : XI_OwnRatingColor = False
            Case Else
                ' The XI_RatingEffect value set here is overwritten a few lines later by
                ' ColorEffect, so only that argument decides the flag.
                XI_RatingEffect = False : XI_OwnRatingColor = True : XI_ColorRating = BlockColor
        End Select

        XI_RatingSystem = True : XI_RatingBloks = ShowAllBloks
        XI_RatingHead = XIHeadIndex


        'ImplyEffekt
        XI_RatingEffect = ColorEffect


        Select Case AutoSpring
            Case False
                ' With AutoSpring False, BlockWidth is used as the block width in pixels.
                XI_RatingSpring = False
                'PixelBasedBlockSpring
                XI_RatingWidth = BlockWidth
            Case True
                'AutoLoadOrig.Spring
                XI_RatingWidth = 10
                ' With AutoSpring True, BlockWidth is ignored and the width is fixed at 10.
                XI_RatingSpring = True
        End Select

        Select Case XI_NinkaUpdate
            ' Nothing is redrawn here unless XI_NinkaUpdate is True.
            Case True : XI_Redraw(True, False)
        End Select

    End Sub

End Class
