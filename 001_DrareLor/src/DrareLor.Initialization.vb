' Sets up a list-view style UserControl in two stages. The constructor assigns default values,
' fonts and pens to several hundred fields. It then runs the designer's InitializeComponent,
' copies ProductVersion into XI_VersionUpdate, and replaces the column, row and row-orchid
' collections with fresh empty ones. The Load handler hides the header, item, control and page
' panels and gives every panel one loading color. It places the header and item panels, turns on
' double-buffered painting and registers style themes. Only when XI_GhostPreview is True does it
' build the view with XI_Build.
#Region "XIListView Main"

Imports DrareLor.BeldaNixTools 'Helper
Imports DrareLor.BeldaNixEnum 'Enum

#End Region


#Region "DrareLor+"

Partial Public Class DrareLor

    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Every default is assigned before InitializeComponent runs. Any value that
    ''' InitializeComponent or the host assigns afterwards therefore replaces the one set here.
    ''' </summary>
    Public Sub New()

#Region "Initialize Values"

        ' These descriptive strings are fixed at construction. XI_VersionUpdate starts as "0" and
        ' is overwritten with ProductVersion twice: right after InitializeComponent, and again
        ' when the control loads.
        Me.XI_VersionBuild = "XIListView Version 1.0.6 - Build 2205"
        Me.XI_VersionUpdate = "0"
        Me.XI_VersionNord = "© 2007-2008 Nordic BeldaNix Software. All Rights Reserved"
        Me.XI_VersionTech = "Designed by Alex Sample"
        Me.XI_VersionInfo = "Evaluation Edition"
        Me.XI_VersionType = "Evaluation Edition"
        Me.XI_VersionCode = "Not Registered"
        Me.XI_Dragable = False
        Me.XI_StyleName = "CoolCube"
        Me.XI_HeadStatic = 0
        Me.XI_UpdateSpeed = 3
        ' With False here, the Select Case in the Load handler matches its Case False branch and
        ' skips XI_Build. The automatic build happens only if something sets this field to True
        ' between construction and Load.
        Me.XI_GhostPreview = False
        Me.XI_FocusForce = True
        Me.XI_OverrideShows = False
        Me.XI_OverrideHeads = False
        Me.XI_OverrideTextHeads = 0
        Me.XI_OverrideTextRows = 0
        Me.XI_OverrideRowGradient = 12
        Me.XI_OverrideHeadGradient = 7
        Me.XI_OverrideBoardStyle = False
        Me.XI_OverrideRowShadow = 0
        Me.XI_OverrideUpDownKeys = False
        Me.XI_RowCyklus = True
        Me.XI_PageCyklus = True
        Me.XIThemesAssistent = "X"
        Me.XISetupAssistent = "X"
        Me.XIHeadAssistent = "X"
        Me.XIRowsAssistent = "X"
        Me.XIMenuAssistent = "X"
        Me.XI_HighlightColumn = False
        Me.XI_HighlightIndex = False
        Me.XI_TextRightMargin = 5
        Me.XI_EditMarginWidth = 0
        Me.XI_ImageMarginWidth = 0
        Me.XI_DrawMinWidth = 27
        Me.XI_DrawMode = "CoolCube"
        Me.XI_RowsShows = 30
        Me.XI_IconSpacing = False
        Me.XI_ThemesAdjust = 0
        Me.XI_HeadsFade = False
        Me.XI_ControlFade = False
        ' XI_DrawHeight must be nonzero when ScrollArray is computed. Height / 0 gives Infinity as
        ' a Double, and CInt of Infinity throws OverflowException. That happens before On Error
        ' Resume Next is active, so it would abort the constructor.
        Me.XI_DrawHeight = 20
        Me.XI_PlusMinus = 3
        Me.XI_ColorSpreading = False
        Me.XI_ColorEffect = False
        Me.XI_CheckBoxEffect = False
        Me.XI_BoundSelected = False
        Me.XI_ArenaBlockView = 0
        Me.XI_ArenaBlockIndex = 0
        Me.XI_TrackSelected = True
        Me.XI_RowDrop = False
        Me.XI_FileDrop = False
        Me.XI_OverrideRowSpacing = 0
        Me.XI_RowSpacingMargin = 0
        Me.XI_RowSpacingStatic = 0
        Me.XI_EnableMenu = True
        Me.XI_Scrollable = False
        Me.XI_HeadsDisable = False
        Me.XI_ControlsDisable = False
        Me.XI_InfoDisable = False
        Me.XI_PagesDisable = False
        Me.XI_HighQuality = False
        Me.XI_DynamicResize = False
        Me.XI_HeadsPerBoard = 5
        Me.XI_EnableGrid = True
        Me.XI_DynamicZero = 0
        Me.XI_DynamicFlow = 0
        Me.XI_ThemeWorld = False
        Me.XI_ThemeWorldHead = False
        Me.XI_ColorBurst = 0
        Me.XI_BrightGrid = False
        Me.XI_DashGrid = False
        Me.XI_ColorMainSource = False
        Me.XI_ColorParentSource = False
        Me.XI_RatingBloks = False
        Me.XI_RatingSystem = False
        ' XI_RatingHead and, further down, XI_SpecialHeadIndex start at -1. No position in a
        ' 1-based Collection or a zero-based index takes that value, so neither field matches a
        ' real column at the start.
        Me.XI_RatingHead = -1
        Me.XI_RatingWidth = 8
        Me.XI_RatingSpring = False
        Me.XI_RatingEffect = False
        Me.XI_RowColumnIndex = 0
        Me.XI_SpecialFontName = "Arial"
        Me.XI_SpecialFontSize = 8.25F
        Me.XI_SpecialFontStyle = FontStyle.Regular
        Me.XI_SpecialAlignment = TextFormatFlags.Default
        Me.XI_SpecialHeadIndex = -1
        Me.XI_SpecialFontActivate = False
        Me.XI_ResourceSetup = False
        ' Collection here is the Visual Basic Collection, which is 1-based and holds untyped
        ' items. Each collection field is created as a new empty instance so that later Add and
        ' Count calls never meet Nothing.
        Me.MenuColl = New Collection
        ' The menu font uses a fixed Arial face at 8.25 points, independent of the control's own
        ' Font, unlike the header and row fonts below.
        Me.MenuFont = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.MenuTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
        Me.MenuText = ""
        Me.MenuItemHeight = 17
        Me.MenuMouseMove = -1
        ' These fields are Pens used as color holders. The Load handler shows the same pattern
        ' when it reads BeldaNixLoadingThemePen1.Color. Every Pen created here is a GDI object
        ' that holds an unmanaged handle until it is disposed.
        Me.XI_ColorSoft = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_ColorTone = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_ColorBright = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_ColorDark = New Pen(Color.FromArgb(90, 90, 90))
        Me.XI_ColorStrong = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorMarrow = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorHighlight = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorGround = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorHeadText = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorRowText = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorAthena = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorRating = New Pen(Color.FromArgb(67, 67, 105))
        Me.XI_ColorGrid = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorRows = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorCrazyA = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorCrazyB = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorCrazyC = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_GridWidth = 1
        Me.XI_ColorObjectBox = New Pen(Color.FromArgb(67, 67, 105))
        Me.XI_ColorTextHighlight = New Pen(Color.FromArgb(67, 67, 105))
        Me.XI_ColorHeadBack = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorRowBack = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorTrime = New Pen(Color.FromArgb(205, 205, 205))
        Me.XI_ColorCrime = New Pen(Color.FromArgb(200, 200, 200))
        Me.XI_ColorRowIndex = New Pen(Color.FromArgb(200, 200, 200))
        Me.XI_ColorMatrices = New Pen(Color.FromArgb(200, 200, 200))
        Me.XI_ColorIndyHighlight = New Pen(Color.FromArgb(200, 200, 200))
        Me.XI_Color_A_Crash = New Pen(Color.FromArgb(117, 97, 84))
        Me.XI_Color_B_Crash = New Pen(Color.FromArgb(84, 64, 91))
        Me.XI_Color_C_Crash = New Pen(Color.FromArgb(67, 67, 105))
        Me.XI_ThemesName = "Default"
        Me.XI_ThemesIndex = 0
        Me.XI_ThemesCount = 0
        Me.CollThemesName = New Collection
        Me.CollThemesDone = False
        Me.XI_ColorAstonHead = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_ColorAstonText = New Pen(Color.FromArgb(50, 50, 50))
        Me.XI_ColorAstonHighLight = New Pen(Color.FromArgb(50, 50, 50))
        Me.XI_AstonHighLight = False
        Me.XI_AstonActivate = False
        Me.XI_ColorMiranda = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_MirandaActivate = False
        Me.XI_MirandaStartIndex = 0
        Me.XI_MirandaEndIndex = 0
        Me.XI_ColorRowUplight = New Pen(Color.FromArgb(100, 100, 100))
        Me.XI_RowUplightColor = False
        Me.XI_NinkaUpdate = True
        Me.CollStyleDone = False
        Me.CollStyleName = New Collection
        Me.XI_StyleCount = 0
        Me.XI_MotionBegin = False
        Me.XI_MotionSpeed = 3
        Me.XI_MotionPulse = False
        Me.XI_RoundRows = False
        Me.XI_HeadsCount = 0
        Me.ColumnColl = New Collection
        Me.XIHeadsText = ""
        ' Me.Font.Name is read before InitializeComponent runs, so it is whatever Font the control
        ' has at that moment. A font assigned later by the designer does not alter this Font
        ' object or the row, optional and secondary fonts built the same way.
        Me.XIHeadsFont = New Font(Me.Font.Name, 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.XIHeadsCount = 0
        Me.XI_OwnRatingColor = False
        ' RowSelected, SelectedIndex and MouseMoveIndex start at -1, below any valid position.
        ' MemText and XI_MultiSelected keep the same value as the string "-1".
        Me.RowSelected = -1
        Me.RowOrchid = New Collection
        Me.RowColl = New Collection
        Me.RowsHighlightColor = New Pen(Color.FromArgb(200, 190, 210))
        Me.RowFontSize = 8.25F
        Me.RowFont = New Font(Me.Font.Name, 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.RowTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
        Me.RowsCount = 0
        ' CInt converts the string at run time, giving the Integer 100000. A string that cannot be
        ' parsed would raise InvalidCastException out of the constructor, because no error handler
        ' is active yet.
        Me.XISafeKey = CInt("100000")
        Me.SortAllRows = True
        Me.RowCheckSort = "0"
        ' The rows start with no sort direction. SortOrder.None is the Windows Forms value for
        ' unsorted, distinct from Ascending and Descending.
        Me.RowSortRows = SortOrder.None
        Me.RowHeadIndex = 0
        Me.CanHeadClick = True
        Me.XI_HeadSelected = 0
        Me.HeadSortClick = False
        Me.MemText = "-1"
        Me.HeadMouseMove = False
        Me.HeadMouseMoveLeft = -1
        Me.HeadMouseMoveWidth = -1
        Me.HeadMouseMoveIndex = -1
        Me.HeadMouseFrameWidth = 0
        Me.DimaFont = New Font("Arial", 8.25F, FontStyle.Bold, GraphicsUnit.Point)
        Me.DimaTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.Right Or TextFormatFlags.VerticalCenter
        Me.ShowHere = 0
        Me.DrawRowsCount = 0
        Me.OptionalFontStyle = New Font(Me.Font.Name, 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.OptionalFontColor = New Pen(Color.FromArgb(0, 0, 0))
        Me.OptionalTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.VerticalCenter
        Me.SecondaryFontStyle = New Font(Me.Font.Name, 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.SecondaryFontColor = New Pen(Color.FromArgb(0, 0, 0))
        Me.CheckColorStyle = False
        ' The explicit width 1.0F equals the width a Pen gets from the color-only constructor, so
        ' these check pens match the others in width.
        Me.CheckGetRowColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckFrameColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckSelectedColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckCornColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckWaveColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckInColor = New Pen(Color.FromArgb(100, 100, 100), 1.0F)
        Me.CheckFontStyle = New Font("Arial", 11.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.RedrawRelease = True
        Me.XI_ColorImageGround = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorImageGrid = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_ColorImageHighLight = New Pen(Color.FromArgb(75, 75, 75))
        Me.XI_DuneImage = False
        Me.XI_FreeHead = False
        Me.XI_WallGrid = True
        Me.XI_MotionCount = 0
        Me.InGridStyle = False
        Me.CoreFontColor = New Pen(Color.FromArgb(240, 242, 244))
        Me.CoreFont = New Font("Arial", 6.25F, FontStyle.Bold, GraphicsUnit.Point)
        Me.CoreTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.WordBreak
        Me.XI_CheckBoxCode = 0
        Me.UndoColl = New Collection
        Me.XI_UndoCount = 0
        Me.SelectedIndex = -1
        Me.XI_MouseMove = 0
        Me.XI_DragCheckName = ""
        Me.MouseMoveIndex = -1
        Me.MouseRelease = True
        Me.ActivateAcIndex = 0
        Me.ActivateBcIndex = 0
        Me.ActivateMouseDown = False
        Me.XI_MultiSelect = True
        Me.XI_MultiSelected = "-1"
        Me.MultiColl = New Collection
        Me.MultiLines = False
        Me.MultiSelectAll = True
        Me.CanMultiSelect = True
        Me.BookMarkIndex = "None"
        Me.BookMarkPage = -1
        Me.BookMarkCurrent = False
        Me.DoubleClickCount = 1
        Me.XIMultiDrops = ""
        Me.XI_CheckDoubleClick = 0
        Me.XIKeyDownRelease = True
        Me.XIEditColor = New Pen(Color.FromArgb(100, 100, 100))
        Me.XIEditFont = New Font("Arial", 8.25F, FontStyle.Regular, GraphicsUnit.Point)
        Me.CollWordNotAllowed = New Collection
        Me.XIEditPriority = True
        Me.EditRowProgress = False
        Me.EditMemOrchidText = ""
        Me.EditMemOrchidIcon = ""
        Me.EditMemOrchidIndex = 0
        Me.EditMemCollText = ""
        Me.EditMemCollIndex = 0
        Me.EditMemColumnIndex = 0
        Me.EditColumnIndex = 0
        Me.EditUndoCreate = True
        Me.PageShift = 0
        Me.PageCurrent = 0
        Me.PageCount = 0
        Me.ShowFrom = 0
        Me.SearchRelease = True
        Me.ControlFontSize = New Font("Arial", 10.25F, FontStyle.Bold, GraphicsUnit.Point)
        Me.ControlFontTop = 2
        Me.ControlFontStyle = New Font("Arial", 7.75F, FontStyle.Regular, GraphicsUnit.Point)
        Me.ControlTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
        Me.MouseSlideName = ""
        Me.XI_RowsCount = 0
        Me.XI_PageCurrent = 0
        Me.XI_PageCount = 0
        Me.XI_RowSelected = 0
        Me.XI_ShowingFrom = 0
        Me.XI_ShowingTo = 0
        Me.XI_PageMemory = 0
        Me.CorylusFont = New Font("Arial", 8.25F, FontStyle.Bold, GraphicsUnit.Point)
        Me.CorylusTextAlignment = TextFormatFlags.EndEllipsis Or TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak
        Me.XI_Disclude = ""
        Me.XI_Zealand = True
        Me.XI_AllowVariableText = False
        Me.WakeAcademic = True
        Me.CorylusTravel = ""
        Me.CorylusGreece = "0"
        Me.ScrollUp = False
        Me.ScrollIndex = 0
        ' The visible row count is derived from the control height at construction, before
        ' InitializeComponent has resized anything. For a height of 150 and XI_DrawHeight 20, 150
        ' / 20 = 7.5. Math.Round rounds half to even, giving 8, and subtracting 2 leaves 6. A
        ' later resize does not recompute this here.
        Me.ScrollArray = CInt(Math.Round(Me.Height / XI_DrawHeight) - 2)
        Me.AutoTrackTop = 0
        Me.AutoTrackIndex = False
        Me.SensitiveCode = "None"
        Me.CommandRelease = False
        Me.XI_ParentIndex = 1
        Me.ZeviaMemLeft = 0
        Me.ZeviaMemTop = 0
        Me.ZeviaMemWidth = 0
        Me.ZeviaMemHeight = 0
        ' AthenMousePoint and OpacityForm start as Nothing. Any use before they are assigned needs
        ' a Nothing check.
        Me.AthenMousePoint = Nothing
        Me.AthenMouseAction = False
        Me.AthenMouseCursors = False
        Me.OpacityForm = Nothing
        Me.OpacityClose = False
        Me.OpacityCount = 0
        ' OpacityMax is 1.0, the fully opaque end of the 0 to 1 range that Form.Opacity accepts.
        Me.OpacityMax = 1.0
        Me.XI_69XI0 = "UserControl"
        Me.XI_99XI0 = "1.0.4.4518"
        Me.XI_11AS8 = True
        Me.XI_56AS8 = "1"
        Me.XI_57AS8 = "SoftCube"
        Me.XI_61BC1 = "Pro"
        Me.XI_20DS1 = False
        Me.XI_21DS1 = False
        Me.XI_22DS1 = True
        Me.XI_23DS1 = False
        Me.XI_24DS1 = True
        Me.XI_25DS1 = False
        Me.XI_26DS1 = False
        Me.XI_27DS1 = True
        Me.XI_28DS1 = False
        Me.XI_25PO1 = True
        Me.XI_69RM0 = 0
        Me.XI_19DS2 = True
        Me.XI_19DS3 = 3
        Me.XI_41BN5 = True
        Me.XI_42BN5 = True
        Me.XI_43BN5 = True
        Me.XI_71CS2 = True
        Me.XI_72CS2 = False
        Me.XI_73CS2 = False
        Me.XI_74CS2 = False
        Me.XI_97GX7 = False
        Me.XI_98GX7 = True
        Me.XI_41ER0 = False
        Me.XI_42ER0 = False
        Me.XI_43ER0 = True
        Me.XI_44ER0 = True
        Me.XI_45ER0 = True
        Me.XI_46ER0 = False
        Me.XI_22MG1 = True
        Me.XI_87YO9 = True
        Me.XI_88YO9 = False
        Me.XI_11AP1 = False
        Me.XI_12AP1 = False
        Me.XI_52ET3 = True
        Me.XI_53ET3 = True
        Me.XI_74BK8 = False
        Me.XI_87KH9 = True
        Me.XI_87KH8 = 3
        Me.XI_88KH9 = False
        Me.XI_89KH9 = False
        Me.XI_87KH7 = 10
        Me.XI_90KH9 = True
        Me.XI_91KH9 = False
        Me.XI_36XN8 = False
        Me.XI_37XN8 = False
        Me.XI_14UC0 = True
        Me.XI_15UC0 = True
        Me.XI_31AD5 = False
        Me.XI_32AD5 = False
        Me.XI_33AD5 = False
        Me.XI_34AD5 = False
        Me.XI_34AD6 = 8
        Me.XI_35AD5 = False
        Me.XI_36AD5 = False
        Me.XI_36AD6 = 0
        Me.XI_36AD7 = 0
        Me.XI_14FO1 = "Segoe UI"
        Me.XI_30FO1 = "{None}"
        Me.XI_30FO2 = 0
        Me.XI_57FT3 = False
        Me.XI_57FT1 = 0
        Me.XI_58FT3 = False
        Me.XI_57FT2 = 0
        Me.XI_33EV8 = 561
        Me.XI_60TT5 = 0
        Me.XI_61TT5 = 0
        Me.XI_62TT5 = 0
        Me.XI_63TT5 = 0
        Me.XI_64TT5 = 20
        Me.XI_65TT5 = 30
        Me.XI_66TT5 = 3
        Me.XI_67TT5 = 0
        Me.XI_68TT5 = 1
        Me.XI_69TT5 = "A"
        Me.XI_70TT5 = 1
        Me.XI_71TT5 = 2
        Me.XI_01IC0 = "XIH16x16.ico"
        Me.XI_02IC0 = "XIR16x16.ico"
        Me.XI_01IM0 = "XIClimate.png"
        Me.XI_01IM1 = 0
        Me.XI_01COL4 = New Pen(Color.FromArgb(245, 245, 245))
        Me.XI_02COL4 = New Pen(Color.FromArgb(40, 47, 68))
        Me.XI_03COL4 = New Pen(Color.FromArgb(40, 47, 68))
        Me.XI_04COL4 = New Pen(Color.FromArgb(230, 235, 232))
        Me.XI_05COL4 = New Pen(Color.FromArgb(235, 237, 237))
        Me.XI_06COL4 = New Pen(Color.FromArgb(207, 207, 213))
        Me.XI_07COL4 = New Pen(Color.FromArgb(245, 245, 245))
        Me.XI_08COL4 = New Pen(Color.FromArgb(224, 227, 235))
        Me.XI_09COL4 = New Pen(Color.FromArgb(245, 245, 245))
        Me.XI_10COL4 = New Pen(Color.FromArgb(163, 126, 155))
        Me.XI_01ATL4 = New Pen(Color.FromArgb(157, 165, 163))
        Me.XI_02ATL4 = New Pen(Color.FromArgb(232, 232, 243))
        Me.XI_03ATL4 = New Pen(Color.FromArgb(200, 208, 217))
        Me.XI_01AZL4 = New Pen(Color.FromArgb(226, 225, 238))
        Me.XI_02AZL4 = New Pen(Color.FromArgb(227, 225, 223))
        Me.XI_03AZL4 = New Pen(Color.FromArgb(222, 223, 227))
        Me.XI_04AZL4 = New Pen(Color.FromArgb(208, 218, 232))
        Me.XI_01IML4 = New Pen(Color.FromArgb(210, 212, 222))
        Me.XI_02IML4 = New Pen(Color.FromArgb(200, 202, 202))
        Me.XI_03IML4 = New Pen(Color.FromArgb(220, 222, 232))
        Me.XI_01IMA4 = New Pen(Color.FromArgb(135, 95, 157))
        Me.XI_80HA3 = 3
        Me.XI_81HA3 = 70
        Me.XI_82HA3 = 220
        Me.XI_83HA3 = 90
        Me.XI_84HA3 = 90
        Me.XI_85HA3 = 90
        Me.XI_86HA3 = 90
        Me.XI_87HA3 = 90
        Me.XI_88HA3 = 90
        Me.XI_89HA3 = 90
        Me.XI_81HA4 = -18
        Me.XI_82HA4 = 10
        Me.XI_83HA4 = 10
        Me.XI_84HA4 = 0
        Me.XI_85HA4 = 0
        Me.XI_86HA4 = 0
        Me.XI_87HA4 = 0
        Me.XI_88HA4 = 0
        Me.XI_89HA4 = 0
        Me.XI_81HA5 = "#"
        Me.XI_82HA5 = "BeldaNix"
        Me.XI_83HA5 = "BeldaNix"
        Me.XI_84HA5 = "BeldaNix"
        Me.XI_85HA5 = "BeldaNix"
        Me.XI_86HA5 = "BeldaNix"
        Me.XI_87HA5 = "BeldaNix"
        Me.XI_88HA5 = "BeldaNix"
        Me.XI_89HA5 = "BeldaNix"
        Me.XI_81HA6 = "Virtual design..."
        Me.XI_80HA1 = 8
        Me.XI_81HA1 = 8
        Me.XI_82HA1 = 8
        Me.XI_83HA1 = 8
        Me.XI_84HA1 = 8
        Me.XI_85HA1 = 8
        Me.XI_86HA1 = 8
        Me.XI_87HA1 = 8
        Me.XI_88HA1 = 8
        Me.XI_80HA2 = 8
        Me.XI_81HA2 = 8
        Me.XI_82HA2 = 8
        Me.XI_83HA2 = 8
        Me.XI_84HA2 = 8
        Me.XI_85HA2 = 8
        Me.XI_86HA2 = 8
        Me.XI_87HA2 = 8
        Me.XI_88HA2 = 8
        Me.XI_80HA7 = 1
        Me.XI_81HA7 = 1
        Me.XI_82HA7 = 1
        Me.XI_83HA7 = 1
        Me.XI_84HA7 = 1
        Me.XI_85HA7 = 1
        Me.XI_86HA7 = 1
        Me.XI_87HA7 = 1
        Me.XI_88HA7 = 1
        Me.XI_80HA8 = 1
        Me.XI_81HA8 = 1
        Me.XI_82HA8 = 1
        Me.XI_83HA8 = 1
        Me.XI_84HA8 = 1
        Me.XI_85HA8 = 1
        Me.XI_86HA8 = 1
        Me.XI_87HA8 = 1
        Me.XI_88HA8 = 1
        Me.XI_80HA9 = 0
        Me.XI_81HA9 = 0
        Me.XI_82HA9 = 0
        Me.XI_83HA9 = 0
        Me.XI_84HA9 = 0
        Me.XI_85HA9 = 0
        Me.XI_86HA9 = 0
        Me.XI_87HA9 = 0
        Me.XI_88HA9 = 0
        Me.XI_80HS1 = FontStyle.Bold
        Me.XI_81HS1 = FontStyle.Bold
        Me.XI_82HS1 = FontStyle.Bold
        Me.XI_83HS1 = FontStyle.Bold
        Me.XI_84HS1 = FontStyle.Bold
        Me.XI_85HS1 = FontStyle.Bold
        Me.XI_86HS1 = FontStyle.Bold
        Me.XI_87HS1 = FontStyle.Bold
        Me.XI_88HS1 = FontStyle.Bold
        Me.XI_80HC0 = FontStyle.Regular
        Me.XI_80HC1 = 1
        Me.XI_55GW1 = 1
        Me.XI_BuildStructure = True
        ' GetTempPath returns the current user's temporary folder, and the file name is appended
        ' to it. Only the path string is built here; no file is created.
        Me.XITempFile = IO.Path.GetTempPath() & "\NG1X45.dat"
        Me.XITempKey = "23627"

#End Region

        ' From this statement on, any run-time error in the constructor is skipped and execution
        ' resumes at the next statement. A failing InitializeComponent therefore leaves some child
        ' controls unset without raising an exception. The assignments above this line are not
        ' covered.
        On Error Resume Next

#Region "Initialize Component"

        'This call is required by the designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        Me.XI_VersionUpdate = Me.ProductVersion

#End Region

#Region "Initialize Collections"

        ' The three collections are replaced after InitializeComponent, so anything added to the
        ' earlier instances during designer initialization is dropped. Columns, rows and row
        ' orchids always start empty when construction finishes.
        Me.ColumnColl = New Collection
        Me.ColumnColl.Clear()

        Me.RowOrchid = New Collection
        Me.RowOrchid.Clear()

        Me.RowColl = New Collection
        Me.RowColl.Clear()

#End Region


    End Sub

    ''' <summary>
    ''' Runs once when the control is first shown, after the constructor and after any property
    ''' values the host applied. Hiding the panels first keeps them from showing in their unstyled
    ''' state while the rest of the layout is applied.
    ''' </summary>
    Private Sub BeldaNixSoft_Load(ByVal sender As System.Object, ByVal e As EventArgs) Handles Me.Load

        ' BoolStart is fixed at True, so the Case BoolStart branch below matches exactly when
        ' XI_GhostPreview is True.
        Dim BoolStart As Boolean = True
        ' As in the constructor, any error in this handler is skipped. A missing child panel makes
        ' only its own lines do nothing, and the remaining steps still run.
        On Error Resume Next 'Kill error

        'Get Version
        Me.XI_VersionUpdate = Me.ProductVersion

        ' A temporary Pen carries the loading color. Only its Color is used, and the Pen is
        ' disposed right after so its GDI handle is released.
        Dim BeldaNixLoadingThemePen1 As Pen = New Pen(Color.FromArgb(135, 137, 157))

        ' All four main panels are hidden before styling and layout, so the user never sees them
        ' mid-setup. Something other than this handler must make them visible again.
        Me.BralerioHeads.Visible = False
        Me.BralerioHeads.Visible = False
        Me.BralerioItems.Visible = False
        Me.BralerioControl.Visible = False
        Me.BralerioPage.Visible = False

        ' The control's BackColor is set from the pen before the pen is disposed. The lines that
        ' follow read Me.BackColor, not the pen, so disposing it first is harmless.
        Me.BackColor = BeldaNixLoadingThemePen1.Color
        BeldaNixLoadingThemePen1.Dispose()

        ' Every panel takes the same BackColor as the control, so no seams of a different color
        ' show between them while they are hidden or empty.
        Me.BralerioHeads.BackColor = Me.BackColor
        Me.BralerioItems.BackColor = Me.BackColor
        Me.BralerioControl.BackColor = Me.BackColor
        Me.BralerioPage.BackColor = Me.BackColor

        ' The Pae and Ino panels get the same color as the four main panels.
        Me.BralerioConPaeA.BackColor = Me.BackColor
        Me.BralerioConPaeB.BackColor = Me.BackColor
        Me.BralerioConPaeC.BackColor = Me.BackColor
        Me.BralerioConPaeD.BackColor = Me.BackColor

        Me.BralerioConInoA.BackColor = Me.BackColor
        Me.BralerioConInoB.BackColor = Me.BackColor
        Me.BralerioConInoC.BackColor = Me.BackColor
        Me.BralerioConInoD.BackColor = Me.BackColor

        ' Shifting BralerioForceFocus 500 pixels up and left places it outside the visible area
        ' while it stays a child of the control. SendToBack puts it under every other child, so it
        ' is never drawn over the list.
        Me.BralerioForceFocus.Top -= 500
        Me.BralerioForceFocus.Left -= 500
        Me.BralerioForceFocus.SendToBack()

        ' This z-order keeps the header panel and the control panel above the item panel wherever
        ' they overlap, so rows scrolled under the header stay hidden.
        Me.BralerioHeads.BringToFront()
        Me.BralerioItems.SendToBack()
        Me.BralerioControl.BringToFront()

        ' The header strip is fixed at 24 pixels. The item panel's Top is read from that height
        ' rather than written as 24, so the rows always start directly below the header even if
        ' the height line changes.
        Me.BralerioHeads.Height = 24
        Me.BralerioItems.Left = 0
        Me.BralerioItems.Top = Me.BralerioHeads.Height


        ' AllPaintingInWmPaint skips the separate background erase, and DoubleBuffer draws off
        ' screen first, which removes flicker. ResizeRedraw repaints the whole control on every
        ' resize instead of only the newly exposed area. UpdateStyles applies the flags at once.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw, True)
        Me.UpdateStyles()

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.ResizeRedraw, True)
        ' EnableAllowFocusChange still raises validation on child controls but lets focus move
        ' away even when validation fails, so a failed edit does not trap the user.
        Me.AutoValidate = Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.UpdateStyles()

        ' The style themes are registered before the optional build below, so XI_Build can use
        ' them when it runs.
        Me.XI_AddStyleThemes()

        'Auto Build
        Select Case XI_GhostPreview

            ' XI_GhostPreview False is the constructor's default, and this branch leaves the view
            ' unbuilt.
            Case False
                'Dont build

            Case BoolStart
                ' XI_Build is called with the "CoolCube" style and the numbers 20 and 2. The 20
                ' equals the constructor's XI_DrawHeight, and "CoolCube" is also the default
                ' XI_StyleName and XI_DrawMode.
                XI_Build("CoolCube", 20, 2)

            Case Else
                Exit Sub

        End Select

    End Sub

End Class

#End Region
