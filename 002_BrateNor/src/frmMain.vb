<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Typed as IContainer so components such as timers and the tray icon can be created with a
    ''' container and released together through it; the field holds Nothing until something assigns
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses, and assigning another control to the
    ''' field moves those handlers from the old control to the new one, so swapping a control at run
    ''' time keeps its wiring.
    ''' </summary>
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents pbInfo As System.Windows.Forms.PictureBox
    Friend WithEvents pbZavia As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Friend access lets any code in the same assembly read or change these controls directly, so
    ''' changing their type or removing one can break callers outside this form.
    ''' </summary>
    Friend WithEvents LHV As System.Windows.Forms.Label
    Friend WithEvents TAE As System.Windows.Forms.TextBox
    Friend WithEvents TBE As System.Windows.Forms.TextBox
    Friend WithEvents TCE As System.Windows.Forms.TextBox
    Friend WithEvents TDE As System.Windows.Forms.TextBox
    Friend WithEvents LDS As System.Windows.Forms.Label
    Friend WithEvents LAS As System.Windows.Forms.Label
    Friend WithEvents LCS As System.Windows.Forms.Label
    Friend WithEvents LBS As System.Windows.Forms.Label
    Friend WithEvents LFS As System.Windows.Forms.Label
    Friend WithEvents LES As System.Windows.Forms.Label
    Friend WithEvents TEE As System.Windows.Forms.TextBox
    Friend WithEvents TFE As System.Windows.Forms.TextBox
    Friend WithEvents LAP As System.Windows.Forms.Label
    Friend WithEvents LCP As System.Windows.Forms.Label
    Friend WithEvents LBP As System.Windows.Forms.Label
    ''' <summary>
    ''' Label here is the same System.Windows.Forms.Label as in the fully qualified declarations.
    ''' The short form relies on System.Windows.Forms being imported for the project.
    ''' </summary>
    Friend WithEvents LDP As Label
    ''' <summary>
    ''' The field's declared type is only what callers see; the control's position, text and parent
    ''' come from whatever code creates and places it, not from this line.
    ''' </summary>
    Friend WithEvents LHM As System.Windows.Forms.Label
    Friend WithEvents LEP As System.Windows.Forms.Label
    Friend WithEvents LIV As Label
    Friend WithEvents LLS As System.Windows.Forms.Label
    Friend WithEvents LKS As System.Windows.Forms.Label
    Friend WithEvents TKE As System.Windows.Forms.TextBox
    Friend WithEvents TLE As System.Windows.Forms.TextBox
    Friend WithEvents LJS As System.Windows.Forms.Label
    Friend WithEvents LGS As System.Windows.Forms.Label
    Friend WithEvents LIS As System.Windows.Forms.Label
    Friend WithEvents LHS As System.Windows.Forms.Label
    Friend WithEvents TGE As System.Windows.Forms.TextBox
    Friend WithEvents THE As System.Windows.Forms.TextBox
    Friend WithEvents TIE As System.Windows.Forms.TextBox
    Friend WithEvents TJE As System.Windows.Forms.TextBox
    Friend WithEvents LJV As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread through the message loop. Handlers may
    ''' touch controls directly, but a long Tick handler freezes the window, and Tick cannot fire
    ''' while that thread is busy.
    ''' </summary>
    Friend WithEvents TmUpdate As System.Windows.Forms.Timer
    ''' <summary>
    ''' A TrackBar clamps nothing on assignment: setting Value outside Minimum..Maximum throws
    ''' ArgumentOutOfRangeException, so code that computes a value must keep it within that range.
    ''' </summary>
    Friend WithEvents XI_Elevation As System.Windows.Forms.TrackBar
    Friend WithEvents TxCommunicate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Every Windows Forms timer here ticks on the same UI thread, so no two Tick handlers ever run
    ''' at once; a slow handler in one timer postpones the ticks of the others.
    ''' </summary>
    Friend WithEvents TmBuild As System.Windows.Forms.Timer
    Friend WithEvents TmLoad As System.Windows.Forms.Timer
    Friend WithEvents LFP As Label
    Friend WithEvents TmAcrobatic As System.Windows.Forms.Timer
    Friend WithEvents TmXtreme As System.Windows.Forms.Timer
    Friend WithEvents LKV As Label
    Friend WithEvents TmCorencec As System.Windows.Forms.Timer
    ''' <summary>
    ''' A Panel is a container, so controls placed in it move, hide and disable with it, and its
    ''' Controls collection owns them.
    ''' </summary>
    Friend WithEvents plBoss As Panel
    ''' <summary>
    ''' RadioButtons with AutoCheck on are mutually exclusive only among siblings in the same
    ''' container, so buttons split across panels form separate groups.
    ''' </summary>
    Friend WithEvents rbStyle As RadioButton
    Friend WithEvents rbCode As RadioButton
    Friend WithEvents rbTheme As RadioButton
    Friend WithEvents plSearch As Panel
    ''' <summary>
    ''' TextChanged fires on each keystroke and also when code assigns Text, so a handler that sets
    ''' Text itself can re-enter.
    ''' </summary>
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents pbSearch As PictureBox
    Friend WithEvents lblSearch As Label
    Friend WithEvents rbFont As RadioButton
    Friend WithEvents LMS As Label
    Friend WithEvents TLN As TextBox
    Friend WithEvents LNS As Label
    Friend WithEvents TLM As TextBox
    Friend WithEvents plColors As Panel
    ''' <summary>
    ''' A PictureBox cannot take keyboard focus, so these colour boxes react to mouse clicks but are
    ''' skipped by the Tab key.
    ''' </summary>
    Friend WithEvents COL_MIX As PictureBox
    Friend WithEvents COL_IMAGE03A As PictureBox
    Friend WithEvents COL_IMAGE01A As PictureBox
    Friend WithEvents COL_IMAGE02A As PictureBox
    Friend WithEvents COL_CRAZY02A As PictureBox
    Friend WithEvents COL_CRAZY01A As PictureBox
    Friend WithEvents COL_CRAZY03A As PictureBox
    Friend WithEvents COL_CRAZY04A As PictureBox
    Friend WithEvents COL_ASTON01A As PictureBox
    Friend WithEvents COL_ASTON02A As PictureBox
    Friend WithEvents COL_ASTON03A As PictureBox
    Friend WithEvents COL_CUSTOM09A As PictureBox
    Friend WithEvents COL_CUSTOM08A As PictureBox
    Friend WithEvents COL_CUSTOM07A As PictureBox
    Friend WithEvents COL_CUSTOM06A As PictureBox
    Friend WithEvents COL_CUSTOM05A As PictureBox
    Friend WithEvents ViewProjectFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewContrfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TmOnlineUpdate As System.Windows.Forms.Timer
    ''' <summary>
    ''' Assigned to controls' ContextMenuStrip property, one menu can open on right-click for many
    ''' controls, and its SourceControl tells which control opened it.
    ''' </summary>
    Friend WithEvents ColorMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PasteColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A NotifyIcon stays in the notification area until it is hidden or disposed. If the process
    ''' ends without either, the icon lingers until the mouse passes over it.
    ''' </summary>
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' A ToolStripItem belongs to only one strip at a time. For that reason the tray menu needs its
    ''' own New, Open, Save and Exit items instead of sharing the main menu's.
    ''' </summary>
    Friend WithEvents NewToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators raise no useful click; they are fields only so they can be placed in a strip's
    ''' Items and shown or hidden like other items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenProjectToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateColorThemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeAstonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeCrazyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThemeImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApplicationBackColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRowHighlightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRatingColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGridColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Field declaration order has no effect on layout or tab order, so this box being declared
    ''' apart from the other custom boxes changes nothing at run time.
    ''' </summary>
    Friend WithEvents COL_CUSTOM10A As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetRowIndexUpLightToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SmoothColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmallColorSpreadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SmoothColorMotionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyCustomColorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents COL_MIRANDA01A As PictureBox
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents ThemeMirandaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A menu item's Checked flips by itself only when CheckOnClick is true; otherwise code must
    ''' set it for a check mark to appear.
    ''' </summary>
    Friend WithEvents UseUndoToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' A timer keeps ticking until Stop is called or Enabled is set to False, and setting Interval
    ''' to zero or less throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents TmUndoRelease As System.Windows.Forms.Timer
    Friend WithEvents LIM As Label
    Friend WithEvents LUC As Label
    Friend WithEvents UseRedoToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes the field Private to the class and visible from every partial part
    ''' of it; a String field starts as Nothing, which VB's = comparison treats as equal to an empty
    ''' string, while calling a method on it throws NullReferenceException.
    ''' </summary>
    Dim MsgShowText As String

End Class
