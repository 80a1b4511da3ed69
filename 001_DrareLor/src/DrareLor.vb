' Declares the cleanup and the field storage of a control that derives from UserControl. Dispose
' releases the designer's component container and then always hands off to the base class.
' Everything else is fields grouped by region: strings, Boolean flags, integer counters, pens,
' fonts, text alignment flags, VB collections, and a few Object, Point, Form and ResourceManager
' references. No field has an initializer, so each holds its type's default (False, 0, Nothing, or
' the zero value of an enum or structure) until it is assigned. Public fields can be read and
' written directly by host code, and such a write runs no code, so it triggers neither checks nor
' a repaint.
Imports System.Resources
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DrareLor
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the base control still releases its window handle and resources.
        Try
            ' disposing is False when the call comes from the finalizer, and managed objects such
            ' as the container must then be left alone. The Nothing check covers a control that
            ' never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in every path, including after an exception in the Try block, because the
            ' base UserControl does its own cleanup here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

#End Region

#Region " SMALL OPTIONS "
    ''' <summary>
    ''' These public version strings start as Nothing. VB string concatenation treats Nothing as an
    ''' empty string, but calling a member such as Length on one that is still Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Public XI_VersionBuild As String
    Public XI_VersionUpdate As String
    Public XI_VersionNord As String
    Public XI_VersionTech As String
    Public XI_VersionInfo As String
    Public XI_VersionType As String 'version type
    Public XI_VersionCode As String
    ''' <summary>
    ''' Public Booleans in this block start False and public Integers start at 0. Host code may set
    ''' them at any time, and setting one runs no code by itself.
    ''' </summary>
    Public XI_Dragable As Boolean
    Public XI_StyleName As String 'beat style of current listview
    Public XI_HeadStatic As Integer 'width by none scaleable head with text alignment left
    Public XI_UpdateSpeed As Integer 'listview repaint speeds
    Public XI_GhostPreview As Boolean 'activate ghost preview
    Public XI_FocusForce As Boolean 'force focus of listview control
    Public XI_OverrideShows As Boolean 'overwrite rows shows internally
    Public XI_OverrideHeads As Boolean 'overwrite head with and text algnment
    Public XI_OverrideTextHeads As Integer 'overwrite heads text and icon spacing
    Public XI_OverrideTextRows As Integer 'overwrite rows text spacing
    Public XI_OverrideRowGradient As Integer 'overwrite main gradient of rows
    Public XI_OverrideHeadGradient As Integer 'overwrite main gradient of heads
    Public XI_OverrideBoardStyle As Boolean 'overwrite listview board border style
    Public XI_OverrideRowShadow As Integer 'overwrite rows shadowing
    Public XI_OverrideUpDownKeys As Boolean 'overwrite system up down keys 10/01/10
    ''' <summary>
    ''' Both flags default to False, and as public fields they can be switched by callers without
    ''' going through any setter.
    ''' </summary>
    Public XI_RowCyklus As Boolean
    Public XI_PageCyklus As Boolean

    'BUILD VERSION STRING
    Private XIThemesAssistent As String
    ''' <summary>
    ''' These private strings stay Nothing until the class assigns them, so code reading them has to
    ''' allow for Nothing.
    ''' </summary>
    Private XISetupAssistent As String
    Private XIHeadAssistent As String
    Private XIRowsAssistent As String
    Private XIMenuAssistent As String

    'CONTROL OWERALL DRAW 
    Private XI_HighlightColumn As Boolean
    ''' <summary>
    ''' The private drawing options below start at their defaults: False for Booleans, 0 for
    ''' Integers and Nothing for XI_DrawMode.
    ''' </summary>
    Private XI_HighlightIndex As Boolean
    Private XI_TextRightMargin As Integer
    Private XI_EditMarginWidth As Integer
    Private XI_ImageMarginWidth As Integer
    Private XI_DrawMinWidth As Integer
    Private XI_DrawMode As String
    Private XI_RowsShows As Integer
    Private XI_IconSpacing As Boolean
    Private XI_ThemesAdjust As Integer
    Private XI_HeadsFade As Boolean
    Private XI_ControlFade As Boolean
    Private XI_DrawHeight As Integer
    Private XI_PlusMinus As Integer
    Private XI_ColorSpreading As Boolean
    Private XI_ColorEffect As Boolean
    Private XI_CheckBoxEffect As Boolean
    Private XI_BoundSelected As Boolean
    Private XI_ArenaBlockView As Integer
    Private XI_ArenaBlockIndex As Integer
    Private XI_TrackSelected As Boolean
    Private XI_RowDrop As Boolean
    Private XI_FileDrop As Boolean
    Private XI_OverrideRowSpacing As Integer
    Private XI_RowSpacingMargin As Integer
    Private XI_RowSpacingStatic As Integer
    Private XI_EnableMenu As Boolean
    Private XI_Scrollable As Boolean
    Private XI_HeadsDisable As Boolean
    Private XI_ControlsDisable As Boolean
    Private XI_InfoDisable As Boolean
    Private XI_PagesDisable As Boolean
    Private XI_HighQuality As Boolean
    Private XI_DynamicResize As Boolean
    Private XI_HeadsPerBoard As Integer
    Private XI_EnableGrid As Boolean
    ''' <summary>
    ''' The array has no bounds, so it is Nothing until ReDim or an assignment gives it storage.
    ''' Reading Length or an element before then throws NullReferenceException.
    ''' </summary>
    Private XI_XITechnic() As String
    Private XI_DynamicZero As Integer
    Private XI_DynamicFlow As Integer
    Private XI_ThemeWorld As Boolean
    Private XI_ThemeWorldHead As Boolean
    Private XI_ColorBurst As Integer
    Private XI_BrightGrid As Boolean
    Private XI_DashGrid As Boolean
    Private XI_ColorMainSource As Boolean
    Private XI_ColorParentSource As Boolean
    Private XI_RatingBloks As Boolean
    Private XI_RatingSystem As Boolean
    Private XI_RatingHead As Integer
    Private XI_RatingWidth As Integer
    Private XI_RatingSpring As Boolean
    Private XI_RatingEffect As Boolean
    Private XI_RowColumnIndex As Integer
    ''' <summary>
    ''' This is the field that uses the System.Resources import. It is Nothing until a
    ''' ResourceManager is constructed, so a GetString or GetObject call made before then throws.
    ''' </summary>
    Private XI_ResourceSystem As ResourceManager
    Private XI_SpecialFontName As String
    ''' <summary>
    ''' A Single that defaults to 0. If it is used as a size for a new Font, it must be set above
    ''' zero first, because the Font constructor rejects a size of 0.
    ''' </summary>
    Private XI_SpecialFontSize As Single
    ''' <summary>
    ''' FontStyle defaults to 0, which is FontStyle.Regular. Bold, Italic and the other styles are
    ''' combined with Or.
    ''' </summary>
    Private XI_SpecialFontStyle As FontStyle
    ''' <summary>
    ''' TextFormatFlags defaults to 0, which is TextFormatFlags.Default: left and top alignment with
    ''' no other options. Further flags are combined with Or, for example HorizontalCenter Or
    ''' VerticalCenter.
    ''' </summary>
    Private XI_SpecialAlignment As TextFormatFlags
    Private XI_SpecialHeadIndex As Integer
    ''' <summary>
    ''' Declared As Object, so any value can be stored and members on it are resolved at run time. A
    ''' wrong type therefore fails when the member is used, not when the value is assigned.
    ''' </summary>
    Private XI_SpecialFontActivate As Object
    Private XI_ResourceSetup As Boolean

    'MENU COMMAND
    Private MenuColl As Collection
    Private MenuFont As Font
    Private MenuTextAlignment As TextFormatFlags
    Private MenuText As String
    Private MenuItemHeight As Integer
    Private MenuMouseMove As Integer

    'MAIN BRUSHES
    Public XI_ColorSoft As Pen
    Public XI_ColorTone As Pen
    Public XI_ColorBright As Pen
    Public XI_ColorDark As Pen
    Public XI_ColorStrong As Pen
    Public XI_ColorMarrow As Pen
    Public XI_ColorHighlight As Pen
    Public XI_ColorGround As Pen
    ''' <summary>
    ''' The private pens from here on can only be set inside the class, unlike the public XI_Color
    ''' fields around them.
    ''' </summary>
    Private XI_ColorObjectBox As Pen 'object border color
    Private XI_ColorTextHighlight As Pen 'text hiliget color
    Private XI_ColorHeadBack As Pen 'commandre if sellected
    Private XI_ColorRowBack As Pen 'commandre if selected
    Public XI_ColorHeadText As Pen
    Public XI_ColorRowText As Pen
    Private XI_ColorTrime As Pen
    Private XI_ColorCrime As Pen
    Private XI_ColorRowIndex As Pen
    Public XI_ColorAthena As Pen
    Public XI_ColorRating As Pen
    Public XI_ColorGrid As Pen
    Public XI_GridWidth As Integer


    'RANDOM COLOR
    Public XI_ColorRows As Pen
    Private XI_ColorMatrices As Pen

    'CORRELATION OF STYLES   
    Private XI_ColorIndyHighlight As Pen
    Private XI_Color_A_Crash As Pen
    Private XI_Color_B_Crash As Pen
    Private XI_Color_C_Crash As Pen
    Public XI_ColorCrazyA As Pen
    Public XI_ColorCrazyB As Pen
    Public XI_ColorCrazyC As Pen

    'THEMES LOADER
    Public XI_ThemesName As String
    ''' <summary>
    ''' Both counters start at 0. Because the VB Collection is indexed from 1, an index of 0 never
    ''' names an item in CollThemesName.
    ''' </summary>
    Public XI_ThemesIndex As Integer
    Public XI_ThemesCount As Integer
    ''' <summary>
    ''' The collection starts as Nothing and its Boolean partner starts False, so both begin in the
    ''' same not-yet-filled state.
    ''' </summary>
    Private CollThemesName As Collection
    Private CollThemesDone As Boolean

    'ASTON DRAW
    Public XI_ColorAstonHead As Pen
    Public XI_ColorAstonText As Pen
    Public XI_ColorAstonHighLight As Pen
    Private XI_AstonHighLight As Boolean
    Private XI_AstonActivate As Boolean

    'MIRANDA FUSION
    Public XI_ColorMiranda As Pen
    Private XI_MirandaActivate As Boolean
    Private XI_MirandaStartIndex As Integer
    Private XI_MirandaEndIndex As Integer

    'RowDimension 
    Public XI_ColorRowUplight As Pen
    Private XI_RowUplightColor As Boolean
    Private XI_NinkaUpdate As Boolean

    'STYLE LOADER
    Private CollStyleDone As Boolean
    ''' <summary>
    ''' Like the theme pair above, this collection is Nothing and CollStyleDone is False until the
    ''' class assigns them.
    ''' </summary>
    Private CollStyleName As Collection
    Public XI_StyleCount As Integer

    'MOTIONER
    Private XI_MotionBegin As Boolean
    Private XI_MotionSpeed As Integer
    Private XI_MotionPulse As Boolean
    Private XI_RoundRows As Boolean

    'HEAD COLLECTION
    Public XI_HeadsCount As Integer
    Private ColumnColl As Collection
    Private XIHeadsText As String
    Private XIHeadsFont As Font
    Private XIHeadsCount As Integer
    Private XI_OwnRatingColor As Boolean

    'Items(s) 
    Private RowSelected As Integer
    Private RowOrchid As Collection
    Private RowColl As Collection
    Private RowsHighlightColor As Pen
    Private RowFontSize As Single
    Private RowFont As Font
    Private RowTextAlignment As TextFormatFlags
    Private RowsCount As Integer
    Private XISafeKey As Integer
    Private SortAllRows As Boolean
    Private RowCheckSort As String
    ''' <summary>
    ''' SortOrder defaults to 0, which is SortOrder.None; Ascending is 1 and Descending is 2.
    ''' </summary>
    Private RowSortRows As SortOrder
    Private RowHeadIndex As Integer
    Private CanHeadClick As Boolean
    Public XI_HeadSelected As Integer
    Private HeadSortClick As Boolean
    Private MemText As String
    Private HeadMouseMove As Boolean
    Private HeadMouseMoveLeft As Integer
    Private HeadMouseMoveWidth As Integer
    Private HeadMouseMoveIndex As Integer
    Private HeadMouseFrameWidth As Integer

    'DIMA TEXT REGION 
    Private DimaFont As Font
    Private DimaTextAlignment As TextFormatFlags
    Private ShowHere As Integer
    Private DrawRowsCount As Integer

    'OPTIONAL DRAW 
    Private OptionalFontStyle As Font
    Private OptionalFontColor As Pen
    Private OptionalTextAlignment As TextFormatFlags
    Private SecondaryFontStyle As Font
    Private SecondaryFontColor As Pen

    'CONTROL CONTROLLER
    Private CheckColorStyle As Boolean
    Private CheckGetRowColor As Pen
    Private CheckFrameColor As Pen
    Private CheckSelectedColor As Pen
    Private CheckCornColor As Pen
    Private CheckWaveColor As Pen
    Private CheckInColor As Pen
    Private CheckFontStyle As Font
    Private RedrawRelease As Boolean

    'IMAGE COLOR
    Private XI_ColorImageGround As Pen
    Private XI_ColorImageGrid As Pen
    Private XI_ColorImageHighLight As Pen
    Private XI_DuneImage As Boolean
    Private XI_FreeHead As Boolean
    Private XI_WallGrid As Boolean

    'SUPPORTER
    Private XI_MotionCount As Integer
    Private InGridStyle As Boolean

    'CORE DRAW 
    Private CoreFontColor As Pen
    Private CoreFont As Font
    Private CoreTextAlignment As TextFormatFlags
    Private XI_CheckBoxCode As Integer
    ''' <summary>
    ''' UndoColl follows the same Collection rules as MenuColl: 1-based, case-insensitive keys,
    ''' Nothing until created. XI_UndoCount is a separate counter that starts at 0.
    ''' </summary>
    Private UndoColl As Collection
    Private XI_UndoCount As Integer
    Private SelectedIndex As Integer
    Private XI_MouseMove As Integer
    Private XI_DragCheckName As String
    Private MouseMoveIndex As Integer
    Private MouseRelease As Boolean

    'ACTIVATOR
    Private ActivateAcIndex As Integer
    Private ActivateBcIndex As Integer
    ''' <summary>
    ''' Single coordinates that all start at 0.0, so before the first assignment start and current
    ''' positions are equal.
    ''' </summary>
    Private ActivateStartX As Single
    Private ActivateStartY As Single
    Private ActivateCurX As Single
    Private ActivateCurY As Single
    Private ActivateMouseDown As Boolean

    'MULTISELECTED
    Public XI_MultiSelect As Boolean
    ''' <summary>
    ''' Public and starting as Nothing, so callers reading it before any assignment get Nothing
    ''' rather than an empty string, unless they compare it with the = operator, which treats
    ''' Nothing as empty.
    ''' </summary>
    Public XI_MultiSelected As String
    Private MultiColl As Collection
    Private MultiLines As Boolean
    Private MultiSelectAll As Boolean
    Private CanMultiSelect As Boolean

    'BOOKMARK
    Private BookMarkIndex As String
    Private BookMarkPage As Integer
    Private BookMarkCurrent As Boolean
    Private DoubleClickCount As Integer
    Private XIMultiDrops As String
    Private XI_CheckDoubleClick As Integer

    'EDIT CONTROL REGION 
    Private XIKeyDownRelease As Boolean
    Private XIEditColor As Pen
    Private XIEditFont As Font
    Private CollWordNotAllowed As Collection
    Private XIEditPriority As Boolean

    'EDITOR GETTER RELEASE REGION 
    Private EditRowProgress As Boolean
    Private EditMemOrchidText As String
    Private EditMemOrchidIcon As String
    Private EditMemOrchidIndex As Integer
    Private EditMemCollText As String
    Private EditMemCollIndex As Integer
    Private EditMemColumnIndex As Integer
    Private EditColumnIndex As Integer
    Private EditUndoCreate As Boolean

    'PAGER
    Private PageShift As Integer
    Private PageCurrent As Integer
    Private PageCount As Integer
    Private ShowFrom As Integer

    'CONTROL FONT REGION 
    Private SearchRelease As Boolean
    Private ControlFontSize As Font
    Private ControlFontTop As Integer
    Private ControlFontStyle As Font
    Private ControlTextAlignment As TextFormatFlags
    ''' <summary>
    ''' Typed As Object like XI_SpecialFontActivate, so its contents are checked only when a member
    ''' is used at run time.
    ''' </summary>
    Private MouseSlideName As Object

    'PROPERTIES COUNTER
    Public XI_RowsCount As Integer
    Public XI_PageCurrent As Integer
    Public XI_PageCount As Integer
    Public XI_RowSelected As Integer
    Public XI_ShowingFrom As Integer
    Public XI_ShowingTo As Integer
    Public XI_PageMemory As Integer

    'CORYLUS SEARCHER
    Private CorylusFont As Font
    Private CorylusTextAlignment As TextFormatFlags
    Private XI_Disclude As String
    Private XI_Zealand As Boolean
    Private XI_AllowVariableText As Boolean
    Private WakeAcademic As Boolean
    Private CorylusTravel As String
    Private CorylusGreece As String

    'SCROLLER COUNTER
    Private ScrollUp As Boolean
    Private ScrollIndex As Integer
    Private ScrollArray As Integer
    Private AutoTrackTop As Integer
    Private AutoTrackIndex As Boolean
    Private SensitiveCode As String
    Private CommandRelease As Boolean

    'ZEVIABASE TOOLTIPS REGION
    Public XI_ParentIndex As Integer '<= public

    'DI;AMATROR MEMORIERS REGION
    Private ZeviaMemLeft As Integer
    Private ZeviaMemTop As Integer
    Private ZeviaMemWidth As Integer
    Private ZeviaMemHeight As Integer

    'WINCOM HELPER MEMORI VARIABLE 
    Private AthenMousePoint As Point
    Private AthenMouseAction As Boolean
    Private AthenMouseCursors As Boolean

    'DYNAMIC ALLPHA BLENDING
    Private OpacityForm As Form 'form window from createhandle
    Private OpacityClose As Boolean 'openedter or closter
    Private OpacityCount As Integer
    ''' <summary>
    ''' A Double defaulting to 0.0. Form.Opacity accepts values from 0.0 to 1.0, with 0.0 fully
    ''' transparent.
    ''' </summary>
    Private OpacityMax As Double 'max opacity


#End Region

#Region " XIDEVELOPERTAGS REGION "
    ''' <summary>
    ''' A field of the control's own type, so one DrareLor can hold a reference to another instance,
    ''' or to itself. It is Nothing until assigned.
    ''' </summary>
    Private XIListViewBuild As DrareLor
    ''' <summary>
    ''' The tag fields below carry no initializers: Booleans start False, Integers 0, Strings and
    ''' Pens Nothing, and FontStyle fields Regular. Most are private, and the few public ones are
    ''' marked in their own comments.
    ''' </summary>
    Private XI_69XI0 As String
    Private XI_99XI0 As String
    Private XI_11AS8 As Boolean
    Private XI_56AS8 As String
    Private XI_57AS8 As String
    Private XI_61BC1 As String
    Private XI_20DS1 As Boolean
    Private XI_21DS1 As Boolean
    Private XI_22DS1 As Boolean
    Private XI_23DS1 As Boolean
    Private XI_24DS1 As Boolean
    Private XI_25DS1 As Boolean
    Private XI_26DS1 As Boolean
    Private XI_27DS1 As Boolean
    Private XI_28DS1 As Boolean
    Private XI_25PO1 As Boolean
    Private XI_69RM0 As Integer
    Private XI_19DS2 As Boolean
    Private XI_19DS3 As Integer
    Private XI_41BN5 As Boolean
    Private XI_42BN5 As Boolean
    Private XI_43BN5 As Boolean
    Private XI_71CS2 As Boolean
    Private XI_72CS2 As Boolean
    Private XI_73CS2 As Boolean
    Private XI_74CS2 As Boolean
    Private XI_97GX7 As Boolean
    Private XI_98GX7 As Boolean
    Private XI_41ER0 As Boolean
    Private XI_42ER0 As Boolean
    Private XI_43ER0 As Boolean
    Private XI_44ER0 As Boolean
    Private XI_45ER0 As Boolean
    Private XI_46ER0 As Boolean
    Private XI_22MG1 As Boolean
    Private XI_87YO9 As Boolean
    Private XI_88YO9 As Boolean
    Private XI_11AP1 As Boolean
    Private XI_12AP1 As Boolean
    Private XI_52ET3 As Boolean
    Private XI_53ET3 As Boolean
    Private XI_74BK8 As Boolean
    Private XI_87KH9 As Boolean
    Private XI_87KH8 As Integer
    Private XI_88KH9 As Boolean
    Private XI_89KH9 As Boolean
    Private XI_87KH7 As Integer
    Private XI_90KH9 As Boolean
    Private XI_91KH9 As Boolean
    Private XI_36XN8 As Boolean
    Private XI_37XN8 As Boolean
    Public XI_14UC0 As Boolean '<= public
    Public XI_15UC0 As Boolean '<= public
    Private XI_31AD5 As Boolean
    Private XI_32AD5 As Boolean
    Private XI_33AD5 As Boolean
    Private XI_34AD5 As Boolean
    Private XI_34AD6 As Integer
    Private XI_35AD5 As Boolean
    Private XI_36AD5 As Boolean
    Private XI_36AD6 As Integer
    Private XI_36AD7 As Integer
    Private XI_14FO1 As String
    Private XI_30FO1 As String
    Private XI_30FO2 As Integer
    Private XI_57FT3 As Boolean
    Private XI_57FT1 As Integer
    Private XI_58FT3 As Boolean
    Private XI_57FT2 As Integer
    Private XI_33EV8 As Integer
    Private XI_60TT5 As Integer
    Private XI_61TT5 As Integer
    Private XI_62TT5 As Integer
    Private XI_63TT5 As Integer
    Private XI_64TT5 As Integer
    Private XI_65TT5 As Integer
    Private XI_66TT5 As Integer
    Private XI_67TT5 As Integer
    Private XI_68TT5 As Integer
    Private XI_69TT5 As String
    Private XI_70TT5 As Integer
    Private XI_71TT5 As Integer
    Private XI_01IC0 As String
    Private XI_02IC0 As String
    Private XI_01IM0 As String
    Private XI_01IM1 As Integer
    ''' <summary>
    ''' Private pens that all start as Nothing, so drawing with one before it is assigned throws.
    ''' </summary>
    Private XI_01COL4 As Pen
    Private XI_02COL4 As Pen
    Private XI_03COL4 As Pen
    Private XI_04COL4 As Pen
    Private XI_05COL4 As Pen
    Private XI_06COL4 As Pen
    Private XI_07COL4 As Pen
    Private XI_08COL4 As Pen
    Private XI_09COL4 As Pen
    Private XI_10COL4 As Pen
    Private XI_01ATL4 As Pen
    Private XI_02ATL4 As Pen
    Private XI_03ATL4 As Pen
    Private XI_01AZL4 As Pen
    Private XI_02AZL4 As Pen
    Private XI_03AZL4 As Pen
    Private XI_04AZL4 As Pen
    Private XI_01IML4 As Pen
    Private XI_02IML4 As Pen
    Private XI_03IML4 As Pen
    Private XI_01IMA4 As Pen
    Private XI_80HA3 As Integer
    Private XI_81HA3 As Integer
    Private XI_82HA3 As Integer
    Private XI_83HA3 As Integer
    Private XI_84HA3 As Integer
    Private XI_85HA3 As Integer
    Private XI_86HA3 As Integer
    Private XI_87HA3 As Integer
    Private XI_88HA3 As Integer
    Private XI_89HA3 As Integer
    Private XI_81HA4 As Integer
    Private XI_82HA4 As Integer
    Private XI_83HA4 As Integer
    Private XI_84HA4 As Integer
    Private XI_85HA4 As Integer
    Private XI_86HA4 As Integer
    Private XI_87HA4 As Integer
    Private XI_88HA4 As Integer
    Private XI_89HA4 As Integer
    Private XI_81HA5 As String
    Private XI_82HA5 As String
    Private XI_83HA5 As String
    Private XI_84HA5 As String
    Private XI_85HA5 As String
    Private XI_86HA5 As String
    Private XI_87HA5 As String
    Private XI_88HA5 As String
    Private XI_89HA5 As String
    Private XI_81HA6 As String
    Private XI_80HA1 As Integer
    Private XI_81HA1 As Integer
    Private XI_82HA1 As Integer
    Private XI_83HA1 As Integer
    Private XI_84HA1 As Integer
    Private XI_85HA1 As Integer
    Private XI_86HA1 As Integer
    Private XI_87HA1 As Integer
    Private XI_88HA1 As Integer
    Private XI_80HA2 As Integer
    Private XI_81HA2 As Integer
    Private XI_82HA2 As Integer
    Private XI_83HA2 As Integer
    Private XI_84HA2 As Integer
    Private XI_85HA2 As Integer
    Private XI_86HA2 As Integer
    Private XI_87HA2 As Integer
    Private XI_88HA2 As Integer
    Private XI_80HA7 As Integer
    Private XI_81HA7 As Integer
    Private XI_82HA7 As Integer
    Private XI_83HA7 As Integer
    Private XI_84HA7 As Integer
    Private XI_85HA7 As Integer
    Private XI_86HA7 As Integer
    Private XI_87HA7 As Integer
    Private XI_88HA7 As Integer
    Private XI_80HA8 As Integer
    Private XI_81HA8 As Integer
    Private XI_82HA8 As Integer
    Private XI_83HA8 As Integer
    Private XI_84HA8 As Integer
    Private XI_85HA8 As Integer
    Private XI_86HA8 As Integer
    Private XI_87HA8 As Integer
    Private XI_88HA8 As Integer
    Private XI_80HA9 As Integer
    Private XI_81HA9 As Integer
    Private XI_82HA9 As Integer
    Private XI_83HA9 As Integer
    Private XI_84HA9 As Integer
    Private XI_85HA9 As Integer
    Private XI_86HA9 As Integer
    Private XI_87HA9 As Integer
    Private XI_88HA9 As Integer
    ''' <summary>
    ''' Each FontStyle field starts at 0, which is Regular, and can combine styles with Or.
    ''' </summary>
    Private XI_80HS1 As FontStyle
    Private XI_81HS1 As FontStyle
    Private XI_82HS1 As FontStyle
    Private XI_83HS1 As FontStyle
    Private XI_84HS1 As FontStyle
    Private XI_85HS1 As FontStyle
    Private XI_86HS1 As FontStyle
    Private XI_87HS1 As FontStyle
    Private XI_88HS1 As FontStyle
    Private XI_80HC0 As FontStyle
    Private XI_80HC1 As Integer
    Public XI_55GW1 As Integer '<= public
    ''' <summary>
    ''' Private flag starting False, like every other Boolean in this class.
    ''' </summary>
    Private XI_BuildStructure As Boolean

    ''' <summary>
    ''' Both strings are Nothing until assigned, so code reading them must handle Nothing before
    ''' calling string members.
    ''' </summary>
    Private XITempFile As String
    Private XITempKey As String
#End Region


End Class
