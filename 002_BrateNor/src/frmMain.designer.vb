Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.plBralerio = New System.Windows.Forms.Panel
        Me.plBoss = New System.Windows.Forms.Panel
        Me.rbFont = New System.Windows.Forms.RadioButton
        Me.rbStyle = New System.Windows.Forms.RadioButton
        Me.rbCode = New System.Windows.Forms.RadioButton
        Me.rbTheme = New System.Windows.Forms.RadioButton
        Me.plSearch = New System.Windows.Forms.Panel
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.pbSearch = New System.Windows.Forms.PictureBox
        Me.lblSearch = New System.Windows.Forms.Label
        Me.plColors = New System.Windows.Forms.Panel
        Me.ColorMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyCustomColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ActivateColorThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThemeAstonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThemeCrazyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemeImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemeMirandaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ApplicationBackColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewRowHighlightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.NewRatingColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGridColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.SetRowIndexUpLightToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.SmoothColumnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SmallColorSpreadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SmoothColorMotionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.COL_MIRANDA01A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM10A = New System.Windows.Forms.PictureBox
        Me.COL_MIX = New System.Windows.Forms.PictureBox
        Me.LMM = New System.Windows.Forms.Label
        Me.LAB_RED = New System.Windows.Forms.Label
        Me.LAB_GREEN = New System.Windows.Forms.Label
        Me.LAB_BLUE = New System.Windows.Forms.Label
        Me.COL_BLUE = New System.Windows.Forms.TrackBar
        Me.COL_GREEN = New System.Windows.Forms.TrackBar
        Me.COL_RED = New System.Windows.Forms.TrackBar
        Me.COL_IMAGE03A = New System.Windows.Forms.PictureBox
        Me.COL_IMAGE01A = New System.Windows.Forms.PictureBox
        Me.COL_IMAGE02A = New System.Windows.Forms.PictureBox
        Me.COL_CRAZY02A = New System.Windows.Forms.PictureBox
        Me.COL_CRAZY01A = New System.Windows.Forms.PictureBox
        Me.COL_CRAZY03A = New System.Windows.Forms.PictureBox
        Me.COL_CRAZY04A = New System.Windows.Forms.PictureBox
        Me.COL_ASTON01A = New System.Windows.Forms.PictureBox
        Me.COL_ASTON02A = New System.Windows.Forms.PictureBox
        Me.COL_ASTON03A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM09A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM08A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM07A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM06A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM05A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM04A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM03A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM01A = New System.Windows.Forms.PictureBox
        Me.COL_CUSTOM02A = New System.Windows.Forms.PictureBox
        Me.LCTT = New System.Windows.Forms.Label
        Me.pbColors = New System.Windows.Forms.PictureBox
        Me.plThemes = New System.Windows.Forms.Panel
        Me.plBuild = New System.Windows.Forms.Panel
        Me.XIGREF = New System.Windows.Forms.RichTextBox
        Me.TxCommunicate = New System.Windows.Forms.TextBox
        Me.plStyle = New System.Windows.Forms.Panel
        Me.pbClose = New System.Windows.Forms.PictureBox
        Me.pbMax = New System.Windows.Forms.PictureBox
        Me.XI_BX = New System.Windows.Forms.PictureBox
        Me.XI_AX = New System.Windows.Forms.PictureBox
        Me.pbMini = New System.Windows.Forms.PictureBox
        Me.pbBralerio = New System.Windows.Forms.PictureBox
        Me.pbMenu = New System.Windows.Forms.PictureBox
        Me.LAV = New System.Windows.Forms.Label
        Me.LBV = New System.Windows.Forms.Label
        Me.LCV = New System.Windows.Forms.Label
        Me.LDV = New System.Windows.Forms.Label
        Me.LIX = New System.Windows.Forms.Label
        Me.LAM = New System.Windows.Forms.Label
        Me.LBM = New System.Windows.Forms.Label
        Me.LDM = New System.Windows.Forms.Label
        Me.LCM = New System.Windows.Forms.Label
        Me.LFM = New System.Windows.Forms.Label
        Me.LEM = New System.Windows.Forms.Label
        Me.plPreview = New System.Windows.Forms.Panel
        Me.LFP = New System.Windows.Forms.Label
        Me.XI_Elevation = New System.Windows.Forms.TrackBar
        Me.LEP = New System.Windows.Forms.Label
        Me.LDP = New System.Windows.Forms.Label
        Me.LCP = New System.Windows.Forms.Label
        Me.LBP = New System.Windows.Forms.Label
        Me.LAP = New System.Windows.Forms.Label
        Me.pbPreview = New System.Windows.Forms.PictureBox
        Me.plInfo = New System.Windows.Forms.Panel
        Me.LLS = New System.Windows.Forms.Label
        Me.LKS = New System.Windows.Forms.Label
        Me.TKE = New System.Windows.Forms.TextBox
        Me.TLE = New System.Windows.Forms.TextBox
        Me.LNS = New System.Windows.Forms.Label
        Me.TLM = New System.Windows.Forms.TextBox
        Me.LJS = New System.Windows.Forms.Label
        Me.LGS = New System.Windows.Forms.Label
        Me.LIS = New System.Windows.Forms.Label
        Me.LHS = New System.Windows.Forms.Label
        Me.TGE = New System.Windows.Forms.TextBox
        Me.THE = New System.Windows.Forms.TextBox
        Me.TIE = New System.Windows.Forms.TextBox
        Me.TJE = New System.Windows.Forms.TextBox
        Me.pbInfo = New System.Windows.Forms.PictureBox
        Me.plZavia = New System.Windows.Forms.Panel
        Me.LFS = New System.Windows.Forms.Label
        Me.LES = New System.Windows.Forms.Label
        Me.TEE = New System.Windows.Forms.TextBox
        Me.TFE = New System.Windows.Forms.TextBox
        Me.LDS = New System.Windows.Forms.Label
        Me.LAS = New System.Windows.Forms.Label
        Me.TLN = New System.Windows.Forms.TextBox
        Me.LCS = New System.Windows.Forms.Label
        Me.LMS = New System.Windows.Forms.Label
        Me.LBS = New System.Windows.Forms.Label
        Me.TAE = New System.Windows.Forms.TextBox
        Me.TBE = New System.Windows.Forms.TextBox
        Me.TCE = New System.Windows.Forms.TextBox
        Me.TDE = New System.Windows.Forms.TextBox
        Me.pbZavia = New System.Windows.Forms.PictureBox
        Me.LEV = New System.Windows.Forms.Label
        Me.LFV = New System.Windows.Forms.Label
        Me.LGM = New System.Windows.Forms.Label
        Me.LAO = New System.Windows.Forms.Label
        Me.LBO = New System.Windows.Forms.Label
        Me.LDO = New System.Windows.Forms.Label
        Me.LCO = New System.Windows.Forms.Label
        Me.lThemesBack = New System.Windows.Forms.Label
        Me.lThemesNext = New System.Windows.Forms.Label
        Me.lStyleNext = New System.Windows.Forms.Label
        Me.lStyleBack = New System.Windows.Forms.Label
        Me.lOptionNext = New System.Windows.Forms.Label
        Me.lOptionBack = New System.Windows.Forms.Label
        Me.LGV = New System.Windows.Forms.Label
        Me.LHV = New System.Windows.Forms.Label
        Me.LHM = New System.Windows.Forms.Label
        Me.LIV = New System.Windows.Forms.Label
        Me.LJV = New System.Windows.Forms.Label
        Me.TmUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TmBuild = New System.Windows.Forms.Timer(Me.components)
        Me.TmLoad = New System.Windows.Forms.Timer(Me.components)
        Me.TmAcrobatic = New System.Windows.Forms.Timer(Me.components)
        Me.TmXtreme = New System.Windows.Forms.Timer(Me.components)
        Me.LKV = New System.Windows.Forms.Label
        Me.TmCorencec = New System.Windows.Forms.Timer(Me.components)
        Me.LLV = New System.Windows.Forms.Label
        Me.dlgCustomColors = New System.Windows.Forms.ColorDialog
        Me.BeldaNixMenu = New System.Windows.Forms.MenuStrip
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomFontsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BuildOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XITemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VariableTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HeadOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XICommunicateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewProjectFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewContrfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UseUndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UseRedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LMV = New System.Windows.Forms.Label
        Me.TmOnlineUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.OpenProjectToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.PropertiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TmUndoRelease = New System.Windows.Forms.Timer(Me.components)
        Me.LIM = New System.Windows.Forms.Label
        Me.LUC = New System.Windows.Forms.Label
        Me.plBralerio.SuspendLayout()
        Me.plBoss.SuspendLayout()
        Me.plSearch.SuspendLayout()
        CType(Me.pbSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plColors.SuspendLayout()
        Me.ColorMenu.SuspendLayout()
        CType(Me.COL_MIRANDA01A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM10A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_MIX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_BLUE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_GREEN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_RED, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_IMAGE03A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_IMAGE01A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_IMAGE02A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CRAZY02A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CRAZY01A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CRAZY03A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CRAZY04A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_ASTON01A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_ASTON02A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_ASTON03A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM09A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM08A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM07A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM06A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM05A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM04A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM03A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM01A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COL_CUSTOM02A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plBuild.SuspendLayout()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plPreview.SuspendLayout()
        CType(Me.XI_Elevation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plInfo.SuspendLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.plZavia.SuspendLayout()
        CType(Me.pbZavia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BeldaNixMenu.SuspendLayout()
        Me.TrayMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'plBralerio
        '
        Me.plBralerio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plBralerio.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.plBralerio.Controls.Add(Me.plBoss)
        Me.plBralerio.Location = New System.Drawing.Point(195, 473)
        Me.plBralerio.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plBralerio.Name = "plBralerio"
        Me.plBralerio.Size = New System.Drawing.Size(510, 180)
        Me.plBralerio.TabIndex = 3
        '
        'plBoss
        '
        Me.plBoss.Controls.Add(Me.rbFont)
        Me.plBoss.Controls.Add(Me.rbStyle)
        Me.plBoss.Controls.Add(Me.rbCode)
        Me.plBoss.Controls.Add(Me.rbTheme)
        Me.plBoss.Controls.Add(Me.plSearch)
        Me.plBoss.Location = New System.Drawing.Point(9, 7)
        Me.plBoss.Name = "plBoss"
        Me.plBoss.Size = New System.Drawing.Size(489, 167)
        Me.plBoss.TabIndex = 0
        Me.plBoss.Visible = False
        '
        'rbFont
        '
        Me.rbFont.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rbFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.rbFont.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbFont.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.rbFont.Location = New System.Drawing.Point(276, 126)
        Me.rbFont.Name = "rbFont"
        Me.rbFont.Size = New System.Drawing.Size(138, 18)
        Me.rbFont.TabIndex = 21
        Me.rbFont.TabStop = True
        Me.rbFont.Text = "Search for a Font:"
        Me.rbFont.UseVisualStyleBackColor = False
        '
        'rbStyle
        '
        Me.rbStyle.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rbStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.rbStyle.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.rbStyle.Location = New System.Drawing.Point(276, 108)
        Me.rbStyle.Name = "rbStyle"
        Me.rbStyle.Size = New System.Drawing.Size(138, 18)
        Me.rbStyle.TabIndex = 20
        Me.rbStyle.TabStop = True
        Me.rbStyle.Text = "Search for a Style:"
        Me.rbStyle.UseVisualStyleBackColor = False
        '
        'rbCode
        '
        Me.rbCode.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rbCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.rbCode.Checked = True
        Me.rbCode.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.rbCode.Location = New System.Drawing.Point(129, 126)
        Me.rbCode.Name = "rbCode"
        Me.rbCode.Size = New System.Drawing.Size(138, 18)
        Me.rbCode.TabIndex = 19
        Me.rbCode.TabStop = True
        Me.rbCode.Text = "Search for a Build code:"
        Me.rbCode.UseVisualStyleBackColor = False
        '
        'rbTheme
        '
        Me.rbTheme.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rbTheme.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.rbTheme.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbTheme.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.rbTheme.Location = New System.Drawing.Point(129, 108)
        Me.rbTheme.Name = "rbTheme"
        Me.rbTheme.Size = New System.Drawing.Size(138, 18)
        Me.rbTheme.TabIndex = 18
        Me.rbTheme.TabStop = True
        Me.rbTheme.Text = "Search for a Theme:"
        Me.rbTheme.UseVisualStyleBackColor = False
        '
        'plSearch
        '
        Me.plSearch.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.plSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.plSearch.Controls.Add(Me.txtSearch)
        Me.plSearch.Controls.Add(Me.pbSearch)
        Me.plSearch.Controls.Add(Me.lblSearch)
        Me.plSearch.Location = New System.Drawing.Point(84, 54)
        Me.plSearch.Name = "plSearch"
        Me.plSearch.Size = New System.Drawing.Size(285, 30)
        Me.plSearch.TabIndex = 188
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSearch.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.txtSearch.Location = New System.Drawing.Point(96, 8)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(114, 13)
        Me.txtSearch.TabIndex = 17
        '
        'pbSearch
        '
        Me.pbSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(137, Byte), Integer))
        Me.pbSearch.Location = New System.Drawing.Point(230, 4)
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Size = New System.Drawing.Size(52, 21)
        Me.pbSearch.TabIndex = 122
        Me.pbSearch.TabStop = False
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.lblSearch.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lblSearch.Location = New System.Drawing.Point(5, 6)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(78, 18)
        Me.lblSearch.TabIndex = 121
        Me.lblSearch.Text = "Search:"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'plColors
        '
        Me.plColors.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plColors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.plColors.ContextMenuStrip = Me.ColorMenu
        Me.plColors.Controls.Add(Me.COL_MIRANDA01A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM10A)
        Me.plColors.Controls.Add(Me.COL_MIX)
        Me.plColors.Controls.Add(Me.LMM)
        Me.plColors.Controls.Add(Me.LAB_RED)
        Me.plColors.Controls.Add(Me.LAB_GREEN)
        Me.plColors.Controls.Add(Me.LAB_BLUE)
        Me.plColors.Controls.Add(Me.COL_BLUE)
        Me.plColors.Controls.Add(Me.COL_GREEN)
        Me.plColors.Controls.Add(Me.COL_RED)
        Me.plColors.Controls.Add(Me.COL_IMAGE03A)
        Me.plColors.Controls.Add(Me.COL_IMAGE01A)
        Me.plColors.Controls.Add(Me.COL_IMAGE02A)
        Me.plColors.Controls.Add(Me.COL_CRAZY02A)
        Me.plColors.Controls.Add(Me.COL_CRAZY01A)
        Me.plColors.Controls.Add(Me.COL_CRAZY03A)
        Me.plColors.Controls.Add(Me.COL_CRAZY04A)
        Me.plColors.Controls.Add(Me.COL_ASTON01A)
        Me.plColors.Controls.Add(Me.COL_ASTON02A)
        Me.plColors.Controls.Add(Me.COL_ASTON03A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM09A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM08A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM07A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM06A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM05A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM04A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM03A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM01A)
        Me.plColors.Controls.Add(Me.COL_CUSTOM02A)
        Me.plColors.Controls.Add(Me.LCTT)
        Me.plColors.Controls.Add(Me.pbColors)
        Me.plColors.Location = New System.Drawing.Point(713, 345)
        Me.plColors.Name = "plColors"
        Me.plColors.Size = New System.Drawing.Size(166, 100)
        Me.plColors.TabIndex = 1
        '
        'ColorMenu
        '
        Me.ColorMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyCustomColorToolStripMenuItem, Me.PasteColorToolStripMenuItem, Me.ToolStripSeparator2, Me.ActivateColorThemeToolStripMenuItem, Me.ModifyColorToolStripMenuItem, Me.ToolStripMenuItem6, Me.SmoothColumnToolStripMenuItem})
        Me.ColorMenu.Name = "ColorMenu"
        Me.ColorMenu.Size = New System.Drawing.Size(163, 126)
        '
        'CopyCustomColorToolStripMenuItem
        '
        Me.CopyCustomColorToolStripMenuItem.Name = "CopyCustomColorToolStripMenuItem"
        Me.CopyCustomColorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyCustomColorToolStripMenuItem.ShowShortcutKeys = False
        Me.CopyCustomColorToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.CopyCustomColorToolStripMenuItem.Text = "Copy Color"
        '
        'PasteColorToolStripMenuItem
        '
        Me.PasteColorToolStripMenuItem.Name = "PasteColorToolStripMenuItem"
        Me.PasteColorToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteColorToolStripMenuItem.ShowShortcutKeys = False
        Me.PasteColorToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.PasteColorToolStripMenuItem.Text = "Paste Color..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        '
        'ActivateColorThemeToolStripMenuItem
        '
        Me.ActivateColorThemeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ThemeAstonToolStripMenuItem, Me.ThemeCrazyToolStripMenuItem, Me.ToolStripMenuItem4, Me.ThemeImageToolStripMenuItem, Me.ToolStripMenuItem7, Me.ThemeMirandaToolStripMenuItem})
        Me.ActivateColorThemeToolStripMenuItem.Name = "ActivateColorThemeToolStripMenuItem"
        Me.ActivateColorThemeToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ActivateColorThemeToolStripMenuItem.Text = "Activate Theme"
        '
        'ThemeAstonToolStripMenuItem
        '
        Me.ThemeAstonToolStripMenuItem.Name = "ThemeAstonToolStripMenuItem"
        Me.ThemeAstonToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ThemeAstonToolStripMenuItem.Text = "Theme Aston"
        '
        'ThemeCrazyToolStripMenuItem
        '
        Me.ThemeCrazyToolStripMenuItem.Name = "ThemeCrazyToolStripMenuItem"
        Me.ThemeCrazyToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ThemeCrazyToolStripMenuItem.Text = "Theme Crazy"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(155, 6)
        '
        'ThemeImageToolStripMenuItem
        '
        Me.ThemeImageToolStripMenuItem.Name = "ThemeImageToolStripMenuItem"
        Me.ThemeImageToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ThemeImageToolStripMenuItem.Text = "Theme Image"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(155, 6)
        '
        'ThemeMirandaToolStripMenuItem
        '
        Me.ThemeMirandaToolStripMenuItem.Name = "ThemeMirandaToolStripMenuItem"
        Me.ThemeMirandaToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.ThemeMirandaToolStripMenuItem.Text = "Theme Miranda"
        '
        'ModifyColorToolStripMenuItem
        '
        Me.ModifyColorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApplicationBackColorToolStripMenuItem, Me.NewRowHighlightToolStripMenuItem, Me.ToolStripSeparator1, Me.NewRatingColorToolStripMenuItem, Me.NewGridColorToolStripMenuItem, Me.ToolStripMenuItem5, Me.SetRowIndexUpLightToolStripMenuItem})
        Me.ModifyColorToolStripMenuItem.Name = "ModifyColorToolStripMenuItem"
        Me.ModifyColorToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ModifyColorToolStripMenuItem.Text = "Modify Color"
        '
        'ApplicationBackColorToolStripMenuItem
        '
        Me.ApplicationBackColorToolStripMenuItem.Name = "ApplicationBackColorToolStripMenuItem"
        Me.ApplicationBackColorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ApplicationBackColorToolStripMenuItem.Text = "Application BackColor"
        '
        'NewRowHighlightToolStripMenuItem
        '
        Me.NewRowHighlightToolStripMenuItem.Name = "NewRowHighlightToolStripMenuItem"
        Me.NewRowHighlightToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NewRowHighlightToolStripMenuItem.Text = "Row Text Highlight"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'NewRatingColorToolStripMenuItem
        '
        Me.NewRatingColorToolStripMenuItem.Name = "NewRatingColorToolStripMenuItem"
        Me.NewRatingColorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NewRatingColorToolStripMenuItem.Text = "Custom Rating Color"
        '
        'NewGridColorToolStripMenuItem
        '
        Me.NewGridColorToolStripMenuItem.Name = "NewGridColorToolStripMenuItem"
        Me.NewGridColorToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NewGridColorToolStripMenuItem.Text = "Custom Grid Color"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(189, 6)
        '
        'SetRowIndexUpLightToolStripMenuItem
        '
        Me.SetRowIndexUpLightToolStripMenuItem.Name = "SetRowIndexUpLightToolStripMenuItem"
        Me.SetRowIndexUpLightToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.SetRowIndexUpLightToolStripMenuItem.Text = "Row Index UpLight..."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(159, 6)
        '
        'SmoothColumnToolStripMenuItem
        '
        Me.SmoothColumnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SmallColorSpreadToolStripMenuItem, Me.SmoothColorMotionToolStripMenuItem})
        Me.SmoothColumnToolStripMenuItem.Name = "SmoothColumnToolStripMenuItem"
        Me.SmoothColumnToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SmoothColumnToolStripMenuItem.Text = "Smooth Column"
        '
        'SmallColorSpreadToolStripMenuItem
        '
        Me.SmallColorSpreadToolStripMenuItem.Name = "SmallColorSpreadToolStripMenuItem"
        Me.SmallColorSpreadToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SmallColorSpreadToolStripMenuItem.Text = "Small Color Spread"
        '
        'SmoothColorMotionToolStripMenuItem
        '
        Me.SmoothColorMotionToolStripMenuItem.Name = "SmoothColorMotionToolStripMenuItem"
        Me.SmoothColorMotionToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.SmoothColorMotionToolStripMenuItem.Text = "Smooth Color Motion"
        '
        'COL_MIRANDA01A
        '
        Me.COL_MIRANDA01A.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.COL_MIRANDA01A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_MIRANDA01A.ContextMenuStrip = Me.ColorMenu
        Me.COL_MIRANDA01A.Location = New System.Drawing.Point(60, 48)
        Me.COL_MIRANDA01A.Name = "COL_MIRANDA01A"
        Me.COL_MIRANDA01A.Size = New System.Drawing.Size(11, 11)
        Me.COL_MIRANDA01A.TabIndex = 236
        Me.COL_MIRANDA01A.TabStop = False
        '
        'COL_CUSTOM10A
        '
        Me.COL_CUSTOM10A.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.COL_CUSTOM10A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM10A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM10A.Location = New System.Drawing.Point(60, 36)
        Me.COL_CUSTOM10A.Name = "COL_CUSTOM10A"
        Me.COL_CUSTOM10A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM10A.TabIndex = 235
        Me.COL_CUSTOM10A.TabStop = False
        '
        'COL_MIX
        '
        Me.COL_MIX.BackColor = System.Drawing.Color.Gainsboro
        Me.COL_MIX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_MIX.Location = New System.Drawing.Point(108, 66)
        Me.COL_MIX.Name = "COL_MIX"
        Me.COL_MIX.Size = New System.Drawing.Size(11, 11)
        Me.COL_MIX.TabIndex = 218
        Me.COL_MIX.TabStop = False
        Me.COL_MIX.Visible = False
        '
        'LMM
        '
        Me.LMM.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.LMM.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LMM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMM.Location = New System.Drawing.Point(144, 84)
        Me.LMM.Name = "LMM"
        Me.LMM.Size = New System.Drawing.Size(12, 12)
        Me.LMM.TabIndex = 232
        Me.LMM.Text = "1."
        Me.LMM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LMM.Visible = False
        '
        'LAB_RED
        '
        Me.LAB_RED.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAB_RED.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LAB_RED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAB_RED.Location = New System.Drawing.Point(21, 83)
        Me.LAB_RED.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAB_RED.Name = "LAB_RED"
        Me.LAB_RED.Size = New System.Drawing.Size(22, 10)
        Me.LAB_RED.TabIndex = 226
        Me.LAB_RED.Text = "245"
        Me.LAB_RED.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAB_GREEN
        '
        Me.LAB_GREEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAB_GREEN.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LAB_GREEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAB_GREEN.Location = New System.Drawing.Point(69, 83)
        Me.LAB_GREEN.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAB_GREEN.Name = "LAB_GREEN"
        Me.LAB_GREEN.Size = New System.Drawing.Size(22, 10)
        Me.LAB_GREEN.TabIndex = 227
        Me.LAB_GREEN.Tag = ""
        Me.LAB_GREEN.Text = "245"
        Me.LAB_GREEN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAB_BLUE
        '
        Me.LAB_BLUE.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAB_BLUE.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LAB_BLUE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAB_BLUE.Location = New System.Drawing.Point(123, 83)
        Me.LAB_BLUE.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAB_BLUE.Name = "LAB_BLUE"
        Me.LAB_BLUE.Size = New System.Drawing.Size(22, 10)
        Me.LAB_BLUE.TabIndex = 228
        Me.LAB_BLUE.Tag = ""
        Me.LAB_BLUE.Text = "245"
        Me.LAB_BLUE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'COL_BLUE
        '
        Me.COL_BLUE.AutoSize = False
        Me.COL_BLUE.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.COL_BLUE.Location = New System.Drawing.Point(114, 62)
        Me.COL_BLUE.Maximum = 245
        Me.COL_BLUE.Minimum = 40
        Me.COL_BLUE.Name = "COL_BLUE"
        Me.COL_BLUE.Size = New System.Drawing.Size(42, 24)
        Me.COL_BLUE.TabIndex = 16
        Me.COL_BLUE.TickStyle = System.Windows.Forms.TickStyle.None
        Me.COL_BLUE.Value = 245
        '
        'COL_GREEN
        '
        Me.COL_GREEN.AutoSize = False
        Me.COL_GREEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.COL_GREEN.Location = New System.Drawing.Point(60, 62)
        Me.COL_GREEN.Maximum = 245
        Me.COL_GREEN.Minimum = 40
        Me.COL_GREEN.Name = "COL_GREEN"
        Me.COL_GREEN.Size = New System.Drawing.Size(42, 24)
        Me.COL_GREEN.TabIndex = 15
        Me.COL_GREEN.TickStyle = System.Windows.Forms.TickStyle.None
        Me.COL_GREEN.Value = 245
        '
        'COL_RED
        '
        Me.COL_RED.AutoSize = False
        Me.COL_RED.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.COL_RED.Location = New System.Drawing.Point(12, 62)
        Me.COL_RED.Maximum = 245
        Me.COL_RED.Minimum = 40
        Me.COL_RED.Name = "COL_RED"
        Me.COL_RED.Size = New System.Drawing.Size(42, 24)
        Me.COL_RED.TabIndex = 14
        Me.COL_RED.TickStyle = System.Windows.Forms.TickStyle.None
        Me.COL_RED.Value = 245
        '
        'COL_IMAGE03A
        '
        Me.COL_IMAGE03A.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.COL_IMAGE03A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_IMAGE03A.ContextMenuStrip = Me.ColorMenu
        Me.COL_IMAGE03A.Location = New System.Drawing.Point(144, 48)
        Me.COL_IMAGE03A.Name = "COL_IMAGE03A"
        Me.COL_IMAGE03A.Size = New System.Drawing.Size(11, 11)
        Me.COL_IMAGE03A.TabIndex = 217
        Me.COL_IMAGE03A.TabStop = False
        '
        'COL_IMAGE01A
        '
        Me.COL_IMAGE01A.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.COL_IMAGE01A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_IMAGE01A.ContextMenuStrip = Me.ColorMenu
        Me.COL_IMAGE01A.Location = New System.Drawing.Point(144, 24)
        Me.COL_IMAGE01A.Name = "COL_IMAGE01A"
        Me.COL_IMAGE01A.Size = New System.Drawing.Size(11, 11)
        Me.COL_IMAGE01A.TabIndex = 215
        Me.COL_IMAGE01A.TabStop = False
        '
        'COL_IMAGE02A
        '
        Me.COL_IMAGE02A.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(202, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.COL_IMAGE02A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_IMAGE02A.ContextMenuStrip = Me.ColorMenu
        Me.COL_IMAGE02A.Location = New System.Drawing.Point(144, 36)
        Me.COL_IMAGE02A.Name = "COL_IMAGE02A"
        Me.COL_IMAGE02A.Size = New System.Drawing.Size(11, 11)
        Me.COL_IMAGE02A.TabIndex = 216
        Me.COL_IMAGE02A.TabStop = False
        '
        'COL_CRAZY02A
        '
        Me.COL_CRAZY02A.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.COL_CRAZY02A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CRAZY02A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CRAZY02A.Location = New System.Drawing.Point(108, 36)
        Me.COL_CRAZY02A.Name = "COL_CRAZY02A"
        Me.COL_CRAZY02A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CRAZY02A.TabIndex = 212
        Me.COL_CRAZY02A.TabStop = False
        '
        'COL_CRAZY01A
        '
        Me.COL_CRAZY01A.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.COL_CRAZY01A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CRAZY01A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CRAZY01A.Location = New System.Drawing.Point(108, 24)
        Me.COL_CRAZY01A.Name = "COL_CRAZY01A"
        Me.COL_CRAZY01A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CRAZY01A.TabIndex = 211
        Me.COL_CRAZY01A.TabStop = False
        '
        'COL_CRAZY03A
        '
        Me.COL_CRAZY03A.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.COL_CRAZY03A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CRAZY03A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CRAZY03A.Location = New System.Drawing.Point(108, 48)
        Me.COL_CRAZY03A.Name = "COL_CRAZY03A"
        Me.COL_CRAZY03A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CRAZY03A.TabIndex = 213
        Me.COL_CRAZY03A.TabStop = False
        '
        'COL_CRAZY04A
        '
        Me.COL_CRAZY04A.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(218, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.COL_CRAZY04A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CRAZY04A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CRAZY04A.Location = New System.Drawing.Point(120, 24)
        Me.COL_CRAZY04A.Name = "COL_CRAZY04A"
        Me.COL_CRAZY04A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CRAZY04A.TabIndex = 214
        Me.COL_CRAZY04A.TabStop = False
        '
        'COL_ASTON01A
        '
        Me.COL_ASTON01A.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(163, Byte), Integer))
        Me.COL_ASTON01A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_ASTON01A.ContextMenuStrip = Me.ColorMenu
        Me.COL_ASTON01A.Location = New System.Drawing.Point(84, 24)
        Me.COL_ASTON01A.Name = "COL_ASTON01A"
        Me.COL_ASTON01A.Size = New System.Drawing.Size(11, 11)
        Me.COL_ASTON01A.TabIndex = 208
        Me.COL_ASTON01A.TabStop = False
        '
        'COL_ASTON02A
        '
        Me.COL_ASTON02A.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.COL_ASTON02A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_ASTON02A.ContextMenuStrip = Me.ColorMenu
        Me.COL_ASTON02A.Location = New System.Drawing.Point(84, 36)
        Me.COL_ASTON02A.Name = "COL_ASTON02A"
        Me.COL_ASTON02A.Size = New System.Drawing.Size(11, 11)
        Me.COL_ASTON02A.TabIndex = 209
        Me.COL_ASTON02A.TabStop = False
        '
        'COL_ASTON03A
        '
        Me.COL_ASTON03A.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.COL_ASTON03A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_ASTON03A.ContextMenuStrip = Me.ColorMenu
        Me.COL_ASTON03A.Location = New System.Drawing.Point(84, 48)
        Me.COL_ASTON03A.Name = "COL_ASTON03A"
        Me.COL_ASTON03A.Size = New System.Drawing.Size(11, 11)
        Me.COL_ASTON03A.TabIndex = 210
        Me.COL_ASTON03A.TabStop = False
        '
        'COL_CUSTOM09A
        '
        Me.COL_CUSTOM09A.BackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(203, Byte), Integer))
        Me.COL_CUSTOM09A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM09A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM09A.Location = New System.Drawing.Point(60, 24)
        Me.COL_CUSTOM09A.Name = "COL_CUSTOM09A"
        Me.COL_CUSTOM09A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM09A.TabIndex = 207
        Me.COL_CUSTOM09A.TabStop = False
        '
        'COL_CUSTOM08A
        '
        Me.COL_CUSTOM08A.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.COL_CUSTOM08A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM08A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM08A.Location = New System.Drawing.Point(48, 48)
        Me.COL_CUSTOM08A.Name = "COL_CUSTOM08A"
        Me.COL_CUSTOM08A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM08A.TabIndex = 206
        Me.COL_CUSTOM08A.TabStop = False
        '
        'COL_CUSTOM07A
        '
        Me.COL_CUSTOM07A.BackColor = System.Drawing.Color.WhiteSmoke
        Me.COL_CUSTOM07A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM07A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM07A.Location = New System.Drawing.Point(48, 36)
        Me.COL_CUSTOM07A.Name = "COL_CUSTOM07A"
        Me.COL_CUSTOM07A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM07A.TabIndex = 205
        Me.COL_CUSTOM07A.TabStop = False
        '
        'COL_CUSTOM06A
        '
        Me.COL_CUSTOM06A.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.COL_CUSTOM06A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM06A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM06A.Location = New System.Drawing.Point(48, 24)
        Me.COL_CUSTOM06A.Name = "COL_CUSTOM06A"
        Me.COL_CUSTOM06A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM06A.TabIndex = 204
        Me.COL_CUSTOM06A.TabStop = False
        '
        'COL_CUSTOM05A
        '
        Me.COL_CUSTOM05A.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.COL_CUSTOM05A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM05A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM05A.Location = New System.Drawing.Point(24, 36)
        Me.COL_CUSTOM05A.Name = "COL_CUSTOM05A"
        Me.COL_CUSTOM05A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM05A.TabIndex = 11
        Me.COL_CUSTOM05A.TabStop = False
        '
        'COL_CUSTOM04A
        '
        Me.COL_CUSTOM04A.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.COL_CUSTOM04A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM04A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM04A.Location = New System.Drawing.Point(24, 24)
        Me.COL_CUSTOM04A.Name = "COL_CUSTOM04A"
        Me.COL_CUSTOM04A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM04A.TabIndex = 10
        Me.COL_CUSTOM04A.TabStop = False
        '
        'COL_CUSTOM03A
        '
        Me.COL_CUSTOM03A.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.COL_CUSTOM03A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM03A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM03A.Location = New System.Drawing.Point(12, 48)
        Me.COL_CUSTOM03A.Name = "COL_CUSTOM03A"
        Me.COL_CUSTOM03A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM03A.TabIndex = 9
        Me.COL_CUSTOM03A.TabStop = False
        '
        'COL_CUSTOM01A
        '
        Me.COL_CUSTOM01A.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.COL_CUSTOM01A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM01A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM01A.Location = New System.Drawing.Point(12, 24)
        Me.COL_CUSTOM01A.Name = "COL_CUSTOM01A"
        Me.COL_CUSTOM01A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM01A.TabIndex = 7
        Me.COL_CUSTOM01A.TabStop = False
        '
        'COL_CUSTOM02A
        '
        Me.COL_CUSTOM02A.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.COL_CUSTOM02A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.COL_CUSTOM02A.ContextMenuStrip = Me.ColorMenu
        Me.COL_CUSTOM02A.Location = New System.Drawing.Point(12, 36)
        Me.COL_CUSTOM02A.Name = "COL_CUSTOM02A"
        Me.COL_CUSTOM02A.Size = New System.Drawing.Size(11, 11)
        Me.COL_CUSTOM02A.TabIndex = 8
        Me.COL_CUSTOM02A.TabStop = False
        '
        'LCTT
        '
        Me.LCTT.AutoEllipsis = True
        Me.LCTT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCTT.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LCTT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCTT.Location = New System.Drawing.Point(17, 5)
        Me.LCTT.Name = "LCTT"
        Me.LCTT.Size = New System.Drawing.Size(141, 12)
        Me.LCTT.TabIndex = 173
        Me.LCTT.Text = "Tip: Click on a color to change it."
        Me.LCTT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pbColors
        '
        Me.pbColors.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbColors.Location = New System.Drawing.Point(0, 0)
        Me.pbColors.Name = "pbColors"
        Me.pbColors.Size = New System.Drawing.Size(12, 12)
        Me.pbColors.TabIndex = 234
        Me.pbColors.TabStop = False
        '
        'plThemes
        '
        Me.plThemes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.plThemes.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.plThemes.Location = New System.Drawing.Point(20, 124)
        Me.plThemes.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plThemes.Name = "plThemes"
        Me.plThemes.Size = New System.Drawing.Size(168, 320)
        Me.plThemes.TabIndex = 4
        '
        'plBuild
        '
        Me.plBuild.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plBuild.BackColor = System.Drawing.Color.WhiteSmoke
        Me.plBuild.ContextMenuStrip = Me.ColorMenu
        Me.plBuild.Controls.Add(Me.XIGREF)
        Me.plBuild.Controls.Add(Me.TxCommunicate)
        Me.plBuild.Location = New System.Drawing.Point(26, 40)
        Me.plBuild.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plBuild.Name = "plBuild"
        Me.plBuild.Size = New System.Drawing.Size(458, 245)
        Me.plBuild.TabIndex = 6
        '
        'XIGREF
        '
        Me.XIGREF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XIGREF.Location = New System.Drawing.Point(396, 48)
        Me.XIGREF.Name = "XIGREF"
        Me.XIGREF.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.XIGREF.Size = New System.Drawing.Size(48, 26)
        Me.XIGREF.TabIndex = 0
        Me.XIGREF.Text = ""
        Me.XIGREF.Visible = False
        '
        'TxCommunicate
        '
        Me.TxCommunicate.Location = New System.Drawing.Point(396, 18)
        Me.TxCommunicate.Multiline = True
        Me.TxCommunicate.Name = "TxCommunicate"
        Me.TxCommunicate.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TxCommunicate.Size = New System.Drawing.Size(50, 22)
        Me.TxCommunicate.TabIndex = 0
        Me.TxCommunicate.Text = resources.GetString("TxCommunicate.Text")
        Me.TxCommunicate.Visible = False
        '
        'plStyle
        '
        Me.plStyle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.plStyle.Location = New System.Drawing.Point(712, 124)
        Me.plStyle.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plStyle.Name = "plStyle"
        Me.plStyle.Size = New System.Drawing.Size(168, 192)
        Me.plStyle.TabIndex = 8
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbClose.Location = New System.Drawing.Point(869, 7)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(24, 18)
        Me.pbClose.TabIndex = 134
        Me.pbClose.TabStop = False
        '
        'pbMax
        '
        Me.pbMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMax.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbMax.Location = New System.Drawing.Point(843, 7)
        Me.pbMax.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbMax.Name = "pbMax"
        Me.pbMax.Size = New System.Drawing.Size(24, 18)
        Me.pbMax.TabIndex = 133
        Me.pbMax.TabStop = False
        '
        'XI_BX
        '
        Me.XI_BX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XI_BX.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.XI_BX.Location = New System.Drawing.Point(706, 0)
        Me.XI_BX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_BX.Name = "XI_BX"
        Me.XI_BX.Size = New System.Drawing.Size(196, 30)
        Me.XI_BX.TabIndex = 125
        Me.XI_BX.TabStop = False
        '
        'XI_AX
        '
        Me.XI_AX.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.XI_AX.Dock = System.Windows.Forms.DockStyle.Top
        Me.XI_AX.Location = New System.Drawing.Point(0, 0)
        Me.XI_AX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_AX.Name = "XI_AX"
        Me.XI_AX.Size = New System.Drawing.Size(900, 30)
        Me.XI_AX.TabIndex = 131
        Me.XI_AX.TabStop = False
        '
        'pbMini
        '
        Me.pbMini.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbMini.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbMini.Location = New System.Drawing.Point(817, 7)
        Me.pbMini.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbMini.Name = "pbMini"
        Me.pbMini.Size = New System.Drawing.Size(24, 18)
        Me.pbMini.TabIndex = 132
        Me.pbMini.TabStop = False
        '
        'pbBralerio
        '
        Me.pbBralerio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbBralerio.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbBralerio.ContextMenuStrip = Me.ColorMenu
        Me.pbBralerio.Location = New System.Drawing.Point(6, 90)
        Me.pbBralerio.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbBralerio.Name = "pbBralerio"
        Me.pbBralerio.Size = New System.Drawing.Size(888, 582)
        Me.pbBralerio.TabIndex = 135
        Me.pbBralerio.TabStop = False
        '
        'pbMenu
        '
        Me.pbMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.pbMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbMenu.Location = New System.Drawing.Point(0, 30)
        Me.pbMenu.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbMenu.Name = "pbMenu"
        Me.pbMenu.Size = New System.Drawing.Size(900, 60)
        Me.pbMenu.TabIndex = 141
        Me.pbMenu.TabStop = False
        '
        'LAV
        '
        Me.LAV.AutoEllipsis = True
        Me.LAV.BackColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LAV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LAV.Location = New System.Drawing.Point(19, 106)
        Me.LAV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAV.Name = "LAV"
        Me.LAV.Size = New System.Drawing.Size(100, 21)
        Me.LAV.TabIndex = 142
        Me.LAV.Text = "Select a Theme"
        Me.LAV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBV
        '
        Me.LBV.AutoEllipsis = True
        Me.LBV.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LBV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBV.Location = New System.Drawing.Point(194, 106)
        Me.LBV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBV.Name = "LBV"
        Me.LBV.Size = New System.Drawing.Size(100, 21)
        Me.LBV.TabIndex = 143
        Me.LBV.Text = "Build Preview"
        Me.LBV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCV
        '
        Me.LCV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCV.AutoEllipsis = True
        Me.LCV.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.LCV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LCV.Location = New System.Drawing.Point(711, 106)
        Me.LCV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LCV.Name = "LCV"
        Me.LCV.Size = New System.Drawing.Size(100, 21)
        Me.LCV.TabIndex = 144
        Me.LCV.Text = "Select a Style"
        Me.LCV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDV
        '
        Me.LDV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LDV.AutoEllipsis = True
        Me.LDV.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LDV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LDV.Location = New System.Drawing.Point(194, 455)
        Me.LDV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDV.Name = "LDV"
        Me.LDV.Size = New System.Drawing.Size(100, 21)
        Me.LDV.TabIndex = 145
        Me.LDV.Text = "Build Options"
        Me.LDV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LIX
        '
        Me.LIX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIX.AutoEllipsis = True
        Me.LIX.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LIX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LIX.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LIX.Location = New System.Drawing.Point(150, 678)
        Me.LIX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LIX.Name = "LIX"
        Me.LIX.Size = New System.Drawing.Size(600, 18)
        Me.LIX.TabIndex = 146
        Me.LIX.Text = "?"
        Me.LIX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAM
        '
        Me.LAM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAM.AutoEllipsis = True
        Me.LAM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LAM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LAM.Location = New System.Drawing.Point(86, 40)
        Me.LAM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAM.Name = "LAM"
        Me.LAM.Size = New System.Drawing.Size(88, 42)
        Me.LAM.TabIndex = 147
        Me.LAM.Text = "New"
        Me.LAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBM
        '
        Me.LBM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBM.AutoEllipsis = True
        Me.LBM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LBM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBM.Location = New System.Drawing.Point(176, 40)
        Me.LBM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBM.Name = "LBM"
        Me.LBM.Size = New System.Drawing.Size(88, 42)
        Me.LBM.TabIndex = 148
        Me.LBM.Text = "Open"
        Me.LBM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDM
        '
        Me.LDM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDM.AutoEllipsis = True
        Me.LDM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LDM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LDM.Location = New System.Drawing.Point(356, 40)
        Me.LDM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDM.Name = "LDM"
        Me.LDM.Size = New System.Drawing.Size(88, 42)
        Me.LDM.TabIndex = 150
        Me.LDM.Text = "Save as"
        Me.LDM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCM
        '
        Me.LCM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCM.AutoEllipsis = True
        Me.LCM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LCM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LCM.Location = New System.Drawing.Point(266, 40)
        Me.LCM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LCM.Name = "LCM"
        Me.LCM.Size = New System.Drawing.Size(88, 42)
        Me.LCM.TabIndex = 149
        Me.LCM.Text = "Save"
        Me.LCM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LFM
        '
        Me.LFM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFM.AutoEllipsis = True
        Me.LFM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LFM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LFM.Location = New System.Drawing.Point(626, 40)
        Me.LFM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LFM.Name = "LFM"
        Me.LFM.Size = New System.Drawing.Size(88, 42)
        Me.LFM.TabIndex = 152
        Me.LFM.Text = "Properties"
        Me.LFM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LEM
        '
        Me.LEM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEM.AutoEllipsis = True
        Me.LEM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LEM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LEM.Location = New System.Drawing.Point(446, 40)
        Me.LEM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LEM.Name = "LEM"
        Me.LEM.Size = New System.Drawing.Size(88, 42)
        Me.LEM.TabIndex = 151
        Me.LEM.Text = "Open Project"
        Me.LEM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'plPreview
        '
        Me.plPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.plPreview.Controls.Add(Me.LFP)
        Me.plPreview.Controls.Add(Me.XI_Elevation)
        Me.plPreview.Controls.Add(Me.LEP)
        Me.plPreview.Controls.Add(Me.LDP)
        Me.plPreview.Controls.Add(Me.LCP)
        Me.plPreview.Controls.Add(Me.LBP)
        Me.plPreview.Controls.Add(Me.LAP)
        Me.plPreview.Controls.Add(Me.plBuild)
        Me.plPreview.Controls.Add(Me.pbPreview)
        Me.plPreview.Location = New System.Drawing.Point(196, 125)
        Me.plPreview.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plPreview.Name = "plPreview"
        Me.plPreview.Size = New System.Drawing.Size(508, 320)
        Me.plPreview.TabIndex = 153
        '
        'LFP
        '
        Me.LFP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LFP.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LFP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LFP.Location = New System.Drawing.Point(26, 13)
        Me.LFP.Name = "LFP"
        Me.LFP.Size = New System.Drawing.Size(268, 13)
        Me.LFP.TabIndex = 147
        Me.LFP.Text = "Nordic BeldaNix Software..."
        Me.LFP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XI_Elevation
        '
        Me.XI_Elevation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.XI_Elevation.AutoSize = False
        Me.XI_Elevation.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.XI_Elevation.Location = New System.Drawing.Point(6, 290)
        Me.XI_Elevation.Maximum = 100
        Me.XI_Elevation.Minimum = 83
        Me.XI_Elevation.Name = "XI_Elevation"
        Me.XI_Elevation.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.XI_Elevation.Size = New System.Drawing.Size(24, 24)
        Me.XI_Elevation.TabIndex = 146
        Me.XI_Elevation.TickStyle = System.Windows.Forms.TickStyle.None
        Me.XI_Elevation.Value = 100
        Me.XI_Elevation.Visible = False
        '
        'LEP
        '
        Me.LEP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LEP.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LEP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LEP.Location = New System.Drawing.Point(380, 299)
        Me.LEP.Name = "LEP"
        Me.LEP.Size = New System.Drawing.Size(96, 13)
        Me.LEP.TabIndex = 144
        Me.LEP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LDP
        '
        Me.LDP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LDP.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LDP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LDP.Location = New System.Drawing.Point(278, 299)
        Me.LDP.Name = "LDP"
        Me.LDP.Size = New System.Drawing.Size(96, 13)
        Me.LDP.TabIndex = 143
        Me.LDP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LCP
        '
        Me.LCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LCP.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LCP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LCP.Location = New System.Drawing.Point(176, 299)
        Me.LCP.Name = "LCP"
        Me.LCP.Size = New System.Drawing.Size(96, 13)
        Me.LCP.TabIndex = 142
        Me.LCP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBP
        '
        Me.LBP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LBP.Font = New System.Drawing.Font("Segoe Condensed", 7.25!, System.Drawing.FontStyle.Bold)
        Me.LBP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBP.Location = New System.Drawing.Point(78, 299)
        Me.LBP.Name = "LBP"
        Me.LBP.Size = New System.Drawing.Size(92, 13)
        Me.LBP.TabIndex = 141
        Me.LBP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LAP
        '
        Me.LAP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAP.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.LAP.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LAP.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LAP.Location = New System.Drawing.Point(328, 13)
        Me.LAP.Name = "LAP"
        Me.LAP.Size = New System.Drawing.Size(171, 13)
        Me.LAP.TabIndex = 140
        Me.LAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pbPreview
        '
        Me.pbPreview.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.pbPreview.ContextMenuStrip = Me.ColorMenu
        Me.pbPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbPreview.Location = New System.Drawing.Point(0, 0)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(508, 320)
        Me.pbPreview.TabIndex = 139
        Me.pbPreview.TabStop = False
        '
        'plInfo
        '
        Me.plInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.plInfo.Controls.Add(Me.LLS)
        Me.plInfo.Controls.Add(Me.LKS)
        Me.plInfo.Controls.Add(Me.TKE)
        Me.plInfo.Controls.Add(Me.TLE)
        Me.plInfo.Controls.Add(Me.LNS)
        Me.plInfo.Controls.Add(Me.TLM)
        Me.plInfo.Controls.Add(Me.LJS)
        Me.plInfo.Controls.Add(Me.LGS)
        Me.plInfo.Controls.Add(Me.LIS)
        Me.plInfo.Controls.Add(Me.LHS)
        Me.plInfo.Controls.Add(Me.TGE)
        Me.plInfo.Controls.Add(Me.THE)
        Me.plInfo.Controls.Add(Me.TIE)
        Me.plInfo.Controls.Add(Me.TJE)
        Me.plInfo.Controls.Add(Me.pbInfo)
        Me.plInfo.Location = New System.Drawing.Point(713, 474)
        Me.plInfo.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plInfo.Name = "plInfo"
        Me.plInfo.Size = New System.Drawing.Size(166, 180)
        Me.plInfo.TabIndex = 154
        '
        'LLS
        '
        Me.LLS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LLS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LLS.Location = New System.Drawing.Point(64, 130)
        Me.LLS.Name = "LLS"
        Me.LLS.Size = New System.Drawing.Size(97, 13)
        Me.LLS.TabIndex = 69
        Me.LLS.Text = "Icon on row index."
        Me.LLS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LKS
        '
        Me.LKS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LKS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LKS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LKS.Location = New System.Drawing.Point(64, 108)
        Me.LKS.Name = "LKS"
        Me.LKS.Size = New System.Drawing.Size(97, 13)
        Me.LKS.TabIndex = 68
        Me.LKS.Text = "Icon on head index."
        Me.LKS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TKE
        '
        Me.TKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TKE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TKE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TKE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TKE.Location = New System.Drawing.Point(26, 108)
        Me.TKE.MaxLength = 1
        Me.TKE.Name = "TKE"
        Me.TKE.Size = New System.Drawing.Size(25, 13)
        Me.TKE.TabIndex = 11
        Me.TKE.Text = "1"
        Me.TKE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TLE
        '
        Me.TLE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TLE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TLE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TLE.Location = New System.Drawing.Point(26, 130)
        Me.TLE.MaxLength = 1
        Me.TLE.Name = "TLE"
        Me.TLE.Size = New System.Drawing.Size(25, 13)
        Me.TLE.TabIndex = 12
        Me.TLE.Text = "2"
        Me.TLE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LNS
        '
        Me.LNS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LNS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LNS.Location = New System.Drawing.Point(64, 152)
        Me.LNS.Name = "LNS"
        Me.LNS.Size = New System.Drawing.Size(97, 13)
        Me.LNS.TabIndex = 71
        Me.LNS.Text = "Row image index."
        Me.LNS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TLM
        '
        Me.TLM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TLM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TLM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TLM.Location = New System.Drawing.Point(26, 152)
        Me.TLM.MaxLength = 1
        Me.TLM.Name = "TLM"
        Me.TLM.Size = New System.Drawing.Size(25, 13)
        Me.TLM.TabIndex = 13
        Me.TLM.Text = "0"
        Me.TLM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LJS
        '
        Me.LJS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LJS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LJS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LJS.Location = New System.Drawing.Point(64, 86)
        Me.LJS.Name = "LJS"
        Me.LJS.Size = New System.Drawing.Size(97, 13)
        Me.LJS.TabIndex = 65
        Me.LJS.Text = "Sort Order (N/A/D)"
        Me.LJS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LGS
        '
        Me.LGS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LGS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LGS.Location = New System.Drawing.Point(64, 20)
        Me.LGS.Name = "LGS"
        Me.LGS.Size = New System.Drawing.Size(97, 13)
        Me.LGS.TabIndex = 62
        Me.LGS.Text = "Number of Heads."
        Me.LGS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LIS
        '
        Me.LIS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LIS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LIS.Location = New System.Drawing.Point(64, 64)
        Me.LIS.Name = "LIS"
        Me.LIS.Size = New System.Drawing.Size(97, 13)
        Me.LIS.TabIndex = 64
        Me.LIS.Text = "Sort head index."
        Me.LIS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LHS
        '
        Me.LHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LHS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LHS.Location = New System.Drawing.Point(64, 42)
        Me.LHS.Name = "LHS"
        Me.LHS.Size = New System.Drawing.Size(97, 13)
        Me.LHS.TabIndex = 63
        Me.LHS.Text = "Heads floating (+/-)"
        Me.LHS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TGE
        '
        Me.TGE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGE.Location = New System.Drawing.Point(26, 20)
        Me.TGE.MaxLength = 1
        Me.TGE.Name = "TGE"
        Me.TGE.Size = New System.Drawing.Size(25, 13)
        Me.TGE.TabIndex = 7
        Me.TGE.Text = "3"
        Me.TGE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THE
        '
        Me.THE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THE.Location = New System.Drawing.Point(26, 42)
        Me.THE.MaxLength = 4
        Me.THE.Name = "THE"
        Me.THE.Size = New System.Drawing.Size(25, 13)
        Me.THE.TabIndex = 8
        Me.THE.Text = "0"
        Me.THE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIE
        '
        Me.TIE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIE.Location = New System.Drawing.Point(26, 64)
        Me.TIE.MaxLength = 1
        Me.TIE.Name = "TIE"
        Me.TIE.Size = New System.Drawing.Size(25, 13)
        Me.TIE.TabIndex = 9
        Me.TIE.Text = "1"
        Me.TIE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TJE
        '
        Me.TJE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TJE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TJE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TJE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TJE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TJE.Location = New System.Drawing.Point(26, 86)
        Me.TJE.MaxLength = 1
        Me.TJE.Name = "TJE"
        Me.TJE.Size = New System.Drawing.Size(25, 13)
        Me.TJE.TabIndex = 10
        Me.TJE.Text = "A"
        Me.TJE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pbInfo
        '
        Me.pbInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbInfo.Location = New System.Drawing.Point(0, 0)
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Size = New System.Drawing.Size(12, 12)
        Me.pbInfo.TabIndex = 0
        Me.pbInfo.TabStop = False
        '
        'plZavia
        '
        Me.plZavia.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.plZavia.BackColor = System.Drawing.Color.WhiteSmoke
        Me.plZavia.Controls.Add(Me.LFS)
        Me.plZavia.Controls.Add(Me.LES)
        Me.plZavia.Controls.Add(Me.TEE)
        Me.plZavia.Controls.Add(Me.TFE)
        Me.plZavia.Controls.Add(Me.LDS)
        Me.plZavia.Controls.Add(Me.LAS)
        Me.plZavia.Controls.Add(Me.TLN)
        Me.plZavia.Controls.Add(Me.LCS)
        Me.plZavia.Controls.Add(Me.LMS)
        Me.plZavia.Controls.Add(Me.LBS)
        Me.plZavia.Controls.Add(Me.TAE)
        Me.plZavia.Controls.Add(Me.TBE)
        Me.plZavia.Controls.Add(Me.TCE)
        Me.plZavia.Controls.Add(Me.TDE)
        Me.plZavia.Controls.Add(Me.pbZavia)
        Me.plZavia.Location = New System.Drawing.Point(21, 474)
        Me.plZavia.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.plZavia.Name = "plZavia"
        Me.plZavia.Size = New System.Drawing.Size(166, 180)
        Me.plZavia.TabIndex = 155
        '
        'LFS
        '
        Me.LFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LFS.Location = New System.Drawing.Point(64, 130)
        Me.LFS.Name = "LFS"
        Me.LFS.Size = New System.Drawing.Size(97, 13)
        Me.LFS.TabIndex = 57
        Me.LFS.Text = "Row display per (p)"
        Me.LFS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LES
        '
        Me.LES.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LES.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LES.Location = New System.Drawing.Point(64, 108)
        Me.LES.Name = "LES"
        Me.LES.Size = New System.Drawing.Size(97, 13)
        Me.LES.TabIndex = 56
        Me.LES.Text = "Row display height."
        Me.LES.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TEE
        '
        Me.TEE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEE.Location = New System.Drawing.Point(26, 108)
        Me.TEE.MaxLength = 2
        Me.TEE.Name = "TEE"
        Me.TEE.Size = New System.Drawing.Size(25, 13)
        Me.TEE.TabIndex = 4
        Me.TEE.Text = "20"
        Me.TEE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFE
        '
        Me.TFE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFE.Location = New System.Drawing.Point(26, 130)
        Me.TFE.MaxLength = 2
        Me.TFE.Name = "TFE"
        Me.TFE.Size = New System.Drawing.Size(25, 13)
        Me.TFE.TabIndex = 5
        Me.TFE.Text = "30"
        Me.TFE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LDS
        '
        Me.LDS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LDS.Location = New System.Drawing.Point(64, 86)
        Me.LDS.Name = "LDS"
        Me.LDS.Size = New System.Drawing.Size(97, 13)
        Me.LDS.TabIndex = 53
        Me.LDS.Text = "Color calibration."
        Me.LDS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAS
        '
        Me.LAS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAS.Location = New System.Drawing.Point(64, 20)
        Me.LAS.Name = "LAS"
        Me.LAS.Size = New System.Drawing.Size(97, 13)
        Me.LAS.TabIndex = 50
        Me.LAS.Text = "Arena blok view."
        Me.LAS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TLN
        '
        Me.TLN.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TLN.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TLN.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TLN.Location = New System.Drawing.Point(26, 152)
        Me.TLN.MaxLength = 1
        Me.TLN.Name = "TLN"
        Me.TLN.Size = New System.Drawing.Size(25, 13)
        Me.TLN.TabIndex = 6
        Me.TLN.Text = "0"
        Me.TLN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LCS
        '
        Me.LCS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCS.Location = New System.Drawing.Point(64, 64)
        Me.LCS.Name = "LCS"
        Me.LCS.Size = New System.Drawing.Size(97, 13)
        Me.LCS.TabIndex = 52
        Me.LCS.Text = "Color row burst."
        Me.LCS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LMS
        '
        Me.LMS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LMS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMS.Location = New System.Drawing.Point(64, 152)
        Me.LMS.Name = "LMS"
        Me.LMS.Size = New System.Drawing.Size(97, 13)
        Me.LMS.TabIndex = 73
        Me.LMS.Text = "Variable text index."
        Me.LMS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBS
        '
        Me.LBS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LBS.Location = New System.Drawing.Point(64, 42)
        Me.LBS.Name = "LBS"
        Me.LBS.Size = New System.Drawing.Size(97, 13)
        Me.LBS.TabIndex = 51
        Me.LBS.Text = "Arena blok index."
        Me.LBS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TAE
        '
        Me.TAE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAE.Location = New System.Drawing.Point(26, 20)
        Me.TAE.MaxLength = 2
        Me.TAE.Name = "TAE"
        Me.TAE.Size = New System.Drawing.Size(25, 13)
        Me.TAE.TabIndex = 0
        Me.TAE.Text = "0"
        Me.TAE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBE
        '
        Me.TBE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBE.Location = New System.Drawing.Point(26, 42)
        Me.TBE.MaxLength = 1
        Me.TBE.Name = "TBE"
        Me.TBE.Size = New System.Drawing.Size(25, 13)
        Me.TBE.TabIndex = 1
        Me.TBE.Text = "0"
        Me.TBE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCE
        '
        Me.TCE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCE.Location = New System.Drawing.Point(26, 64)
        Me.TCE.MaxLength = 1
        Me.TCE.Name = "TCE"
        Me.TCE.Size = New System.Drawing.Size(25, 13)
        Me.TCE.TabIndex = 2
        Me.TCE.Text = "0"
        Me.TCE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDE
        '
        Me.TDE.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDE.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDE.Location = New System.Drawing.Point(26, 86)
        Me.TDE.MaxLength = 3
        Me.TDE.Name = "TDE"
        Me.TDE.Size = New System.Drawing.Size(25, 13)
        Me.TDE.TabIndex = 3
        Me.TDE.Text = "0"
        Me.TDE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pbZavia
        '
        Me.pbZavia.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbZavia.Location = New System.Drawing.Point(0, 0)
        Me.pbZavia.Name = "pbZavia"
        Me.pbZavia.Size = New System.Drawing.Size(12, 12)
        Me.pbZavia.TabIndex = 1
        Me.pbZavia.TabStop = False
        '
        'LEV
        '
        Me.LEV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LEV.AutoEllipsis = True
        Me.LEV.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LEV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LEV.Location = New System.Drawing.Point(19, 455)
        Me.LEV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LEV.Name = "LEV"
        Me.LEV.Size = New System.Drawing.Size(100, 21)
        Me.LEV.TabIndex = 156
        Me.LEV.Text = "Display Effect"
        Me.LEV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LFV
        '
        Me.LFV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFV.AutoEllipsis = True
        Me.LFV.BackColor = System.Drawing.Color.FromArgb(CType(CType(114, Byte), Integer), CType(CType(120, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LFV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LFV.Location = New System.Drawing.Point(711, 455)
        Me.LFV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LFV.Name = "LFV"
        Me.LFV.Size = New System.Drawing.Size(100, 21)
        Me.LFV.TabIndex = 157
        Me.LFV.Text = "Head Options"
        Me.LFV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LGM
        '
        Me.LGM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LGM.AutoEllipsis = True
        Me.LGM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LGM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LGM.Location = New System.Drawing.Point(716, 40)
        Me.LGM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LGM.Name = "LGM"
        Me.LGM.Size = New System.Drawing.Size(88, 42)
        Me.LGM.TabIndex = 158
        Me.LGM.Text = "Help"
        Me.LGM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LAO
        '
        Me.LAO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LAO.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LAO.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LAO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LAO.Location = New System.Drawing.Point(30, 678)
        Me.LAO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAO.Name = "LAO"
        Me.LAO.Size = New System.Drawing.Size(55, 18)
        Me.LAO.TabIndex = 147
        Me.LAO.Text = "?"
        Me.LAO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBO
        '
        Me.LBO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LBO.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LBO.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LBO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LBO.Location = New System.Drawing.Point(85, 678)
        Me.LBO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LBO.Name = "LBO"
        Me.LBO.Size = New System.Drawing.Size(55, 18)
        Me.LBO.TabIndex = 159
        Me.LBO.Text = "?"
        Me.LBO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LDO
        '
        Me.LDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDO.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LDO.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LDO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LDO.Location = New System.Drawing.Point(816, 678)
        Me.LDO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LDO.Name = "LDO"
        Me.LDO.Size = New System.Drawing.Size(55, 18)
        Me.LDO.TabIndex = 161
        Me.LDO.Text = "?"
        Me.LDO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCO
        '
        Me.LCO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCO.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LCO.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LCO.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LCO.Location = New System.Drawing.Point(761, 678)
        Me.LCO.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LCO.Name = "LCO"
        Me.LCO.Size = New System.Drawing.Size(55, 18)
        Me.LCO.TabIndex = 160
        Me.LCO.Text = "?"
        Me.LCO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lThemesBack
        '
        Me.lThemesBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lThemesBack.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lThemesBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lThemesBack.Location = New System.Drawing.Point(169, 109)
        Me.lThemesBack.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lThemesBack.Name = "lThemesBack"
        Me.lThemesBack.Size = New System.Drawing.Size(10, 12)
        Me.lThemesBack.TabIndex = 162
        Me.lThemesBack.Text = "#"
        Me.lThemesBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lThemesNext
        '
        Me.lThemesNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lThemesNext.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lThemesNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lThemesNext.Location = New System.Drawing.Point(178, 109)
        Me.lThemesNext.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lThemesNext.Name = "lThemesNext"
        Me.lThemesNext.Size = New System.Drawing.Size(10, 12)
        Me.lThemesNext.TabIndex = 163
        Me.lThemesNext.Text = "#"
        Me.lThemesNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lStyleNext
        '
        Me.lStyleNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lStyleNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lStyleNext.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStyleNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lStyleNext.Location = New System.Drawing.Point(870, 109)
        Me.lStyleNext.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lStyleNext.Name = "lStyleNext"
        Me.lStyleNext.Size = New System.Drawing.Size(10, 12)
        Me.lStyleNext.TabIndex = 165
        Me.lStyleNext.Text = "#"
        Me.lStyleNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lStyleBack
        '
        Me.lStyleBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lStyleBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lStyleBack.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lStyleBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lStyleBack.Location = New System.Drawing.Point(861, 109)
        Me.lStyleBack.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lStyleBack.Name = "lStyleBack"
        Me.lStyleBack.Size = New System.Drawing.Size(10, 12)
        Me.lStyleBack.TabIndex = 164
        Me.lStyleBack.Text = "#"
        Me.lStyleBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lOptionNext
        '
        Me.lOptionNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lOptionNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lOptionNext.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOptionNext.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lOptionNext.Location = New System.Drawing.Point(696, 458)
        Me.lOptionNext.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lOptionNext.Name = "lOptionNext"
        Me.lOptionNext.Size = New System.Drawing.Size(10, 12)
        Me.lOptionNext.TabIndex = 167
        Me.lOptionNext.Text = "#"
        Me.lOptionNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lOptionBack
        '
        Me.lOptionBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lOptionBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lOptionBack.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lOptionBack.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.lOptionBack.Location = New System.Drawing.Point(687, 458)
        Me.lOptionBack.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lOptionBack.Name = "lOptionBack"
        Me.lOptionBack.Size = New System.Drawing.Size(10, 12)
        Me.lOptionBack.TabIndex = 166
        Me.lOptionBack.Text = "#"
        Me.lOptionBack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LGV
        '
        Me.LGV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LGV.AutoEllipsis = True
        Me.LGV.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.LGV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LGV.Location = New System.Drawing.Point(294, 455)
        Me.LGV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LGV.Name = "LGV"
        Me.LGV.Size = New System.Drawing.Size(100, 21)
        Me.LGV.TabIndex = 168
        Me.LGV.Text = "Recent Files"
        Me.LGV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHV
        '
        Me.LHV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LHV.AutoEllipsis = True
        Me.LHV.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LHV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LHV.Location = New System.Drawing.Point(394, 455)
        Me.LHV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHV.Name = "LHV"
        Me.LHV.Size = New System.Drawing.Size(100, 21)
        Me.LHV.TabIndex = 169
        Me.LHV.Text = "XI Templates"
        Me.LHV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHM
        '
        Me.LHM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LHM.AutoEllipsis = True
        Me.LHM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LHM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LHM.Location = New System.Drawing.Point(806, 40)
        Me.LHM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LHM.Name = "LHM"
        Me.LHM.Size = New System.Drawing.Size(88, 42)
        Me.LHM.TabIndex = 170
        Me.LHM.Text = "About"
        Me.LHM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LIV
        '
        Me.LIV.AutoEllipsis = True
        Me.LIV.BackColor = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.LIV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LIV.Location = New System.Drawing.Point(294, 106)
        Me.LIV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LIV.Name = "LIV"
        Me.LIV.Size = New System.Drawing.Size(100, 21)
        Me.LIV.TabIndex = 171
        Me.LIV.Text = "Custom Fonts"
        Me.LIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LJV
        '
        Me.LJV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LJV.AutoEllipsis = True
        Me.LJV.BackColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(126, Byte), Integer))
        Me.LJV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LJV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LJV.Location = New System.Drawing.Point(711, 327)
        Me.LJV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LJV.Name = "LJV"
        Me.LJV.Size = New System.Drawing.Size(100, 21)
        Me.LJV.TabIndex = 173
        Me.LJV.Text = "Custom Colors"
        Me.LJV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmUpdate
        '
        '
        'TmBuild
        '
        '
        'TmLoad
        '
        '
        'TmAcrobatic
        '
        '
        'TmXtreme
        '
        '
        'LKV
        '
        Me.LKV.AutoEllipsis = True
        Me.LKV.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LKV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LKV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LKV.Location = New System.Drawing.Point(394, 106)
        Me.LKV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LKV.Name = "LKV"
        Me.LKV.Size = New System.Drawing.Size(100, 21)
        Me.LKV.TabIndex = 174
        Me.LKV.Text = "Build Search"
        Me.LKV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmCorencec
        '
        '
        'LLV
        '
        Me.LLV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LLV.AutoEllipsis = True
        Me.LLV.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LLV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LLV.Location = New System.Drawing.Point(494, 455)
        Me.LLV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LLV.Name = "LLV"
        Me.LLV.Size = New System.Drawing.Size(100, 21)
        Me.LLV.TabIndex = 175
        Me.LLV.Text = "Variable Text"
        Me.LLV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BeldaNixMenu
        '
        Me.BeldaNixMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.BeldaNixMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OptionsToolStripMenuItem1, Me.ProjectToolStripMenuItem, Me.UndoToolStripMenuItem})
        Me.BeldaNixMenu.Location = New System.Drawing.Point(6, 36)
        Me.BeldaNixMenu.Name = "BeldaNixMenu"
        Me.BeldaNixMenu.Size = New System.Drawing.Size(210, 24)
        Me.BeldaNixMenu.TabIndex = 173
        Me.BeldaNixMenu.Text = "MenuStrip1"
        Me.BeldaNixMenu.Visible = False
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem1, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.OpenProjectToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.NewToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem1
        '
        Me.NewToolStripMenuItem1.Name = "NewToolStripMenuItem1"
        Me.NewToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewToolStripMenuItem1.Size = New System.Drawing.Size(184, 22)
        Me.NewToolStripMenuItem1.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save as"
        '
        'OpenProjectToolStripMenuItem
        '
        Me.OpenProjectToolStripMenuItem.Name = "OpenProjectToolStripMenuItem"
        Me.OpenProjectToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.OpenProjectToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.OpenProjectToolStripMenuItem.Text = "Open Project"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F10
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.OptionsToolStripMenuItem.Text = "Properties"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem1
        '
        Me.OptionsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CustomFontsToolStripMenuItem, Me.SearchToolStripMenuItem, Me.BuildOptionsToolStripMenuItem, Me.RecentFilesToolStripMenuItem, Me.XITemplatesToolStripMenuItem, Me.VariableTextToolStripMenuItem, Me.CustomColorsToolStripMenuItem, Me.HeadOptionsToolStripMenuItem, Me.XICommunicateToolStripMenuItem})
        Me.OptionsToolStripMenuItem1.Name = "OptionsToolStripMenuItem1"
        Me.OptionsToolStripMenuItem1.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem1.Text = "Options"
        '
        'CustomFontsToolStripMenuItem
        '
        Me.CustomFontsToolStripMenuItem.Name = "CustomFontsToolStripMenuItem"
        Me.CustomFontsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.CustomFontsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CustomFontsToolStripMenuItem.Text = "Custom Fonts"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SearchToolStripMenuItem.Text = "Build Search"
        '
        'BuildOptionsToolStripMenuItem
        '
        Me.BuildOptionsToolStripMenuItem.Name = "BuildOptionsToolStripMenuItem"
        Me.BuildOptionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BuildOptionsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.BuildOptionsToolStripMenuItem.Text = "Build Options"
        '
        'RecentFilesToolStripMenuItem
        '
        Me.RecentFilesToolStripMenuItem.Name = "RecentFilesToolStripMenuItem"
        Me.RecentFilesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.RecentFilesToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.RecentFilesToolStripMenuItem.Text = "Recent Files"
        '
        'XITemplatesToolStripMenuItem
        '
        Me.XITemplatesToolStripMenuItem.Name = "XITemplatesToolStripMenuItem"
        Me.XITemplatesToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.XITemplatesToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.XITemplatesToolStripMenuItem.Text = "XI Templates"
        '
        'VariableTextToolStripMenuItem
        '
        Me.VariableTextToolStripMenuItem.Name = "VariableTextToolStripMenuItem"
        Me.VariableTextToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.VariableTextToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.VariableTextToolStripMenuItem.Text = "Variable Text"
        '
        'CustomColorsToolStripMenuItem
        '
        Me.CustomColorsToolStripMenuItem.Name = "CustomColorsToolStripMenuItem"
        Me.CustomColorsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.CustomColorsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CustomColorsToolStripMenuItem.Text = "Custom Colors"
        '
        'HeadOptionsToolStripMenuItem
        '
        Me.HeadOptionsToolStripMenuItem.Name = "HeadOptionsToolStripMenuItem"
        Me.HeadOptionsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.HeadOptionsToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.HeadOptionsToolStripMenuItem.Text = "Head Options"
        '
        'XICommunicateToolStripMenuItem
        '
        Me.XICommunicateToolStripMenuItem.Name = "XICommunicateToolStripMenuItem"
        Me.XICommunicateToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.XICommunicateToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.XICommunicateToolStripMenuItem.Text = "XI Communicate"
        '
        'ProjectToolStripMenuItem
        '
        Me.ProjectToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewProjectFileToolStripMenuItem, Me.ViewContrfileToolStripMenuItem})
        Me.ProjectToolStripMenuItem.Name = "ProjectToolStripMenuItem"
        Me.ProjectToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ProjectToolStripMenuItem.Text = "Project"
        '
        'ViewProjectFileToolStripMenuItem
        '
        Me.ViewProjectFileToolStripMenuItem.Name = "ViewProjectFileToolStripMenuItem"
        Me.ViewProjectFileToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.ViewProjectFileToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ViewProjectFileToolStripMenuItem.Text = "View Project file"
        '
        'ViewContrfileToolStripMenuItem
        '
        Me.ViewContrfileToolStripMenuItem.Name = "ViewContrfileToolStripMenuItem"
        Me.ViewContrfileToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.ViewContrfileToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ViewContrfileToolStripMenuItem.Text = "View Control file"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UseUndoToolStripMenuItem, Me.UseRedoToolStripMenuItem})
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.UndoToolStripMenuItem.Text = "Undo"
        '
        'UseUndoToolStripMenuItem
        '
        Me.UseUndoToolStripMenuItem.Name = "UseUndoToolStripMenuItem"
        Me.UseUndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UseUndoToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.UseUndoToolStripMenuItem.Text = "Use Undo"
        '
        'UseRedoToolStripMenuItem
        '
        Me.UseRedoToolStripMenuItem.Name = "UseRedoToolStripMenuItem"
        Me.UseRedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.UseRedoToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.UseRedoToolStripMenuItem.Text = "Use Redo"
        '
        'LMV
        '
        Me.LMV.AutoEllipsis = True
        Me.LMV.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LMV.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMV.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LMV.Location = New System.Drawing.Point(494, 106)
        Me.LMV.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LMV.Name = "LMV"
        Me.LMV.Size = New System.Drawing.Size(100, 21)
        Me.LMV.TabIndex = 176
        Me.LMV.Text = "XI Communicate"
        Me.LMV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TmOnlineUpdate
        '
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Text = "BrateNor"
        Me.TrayIcon.Visible = True
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem2, Me.OpenToolStripMenuItem1, Me.ToolStripMenuItem1, Me.SaveToolStripMenuItem1, Me.SaveAsToolStripMenuItem1, Me.ToolStripMenuItem2, Me.OpenProjectToolStripMenuItem1, Me.ToolStripMenuItem3, Me.PropertiesToolStripMenuItem, Me.ExitToolStripMenuItem1})
        Me.TrayMenu.Name = "ColorMenu"
        Me.TrayMenu.Size = New System.Drawing.Size(144, 176)
        '
        'NewToolStripMenuItem2
        '
        Me.NewToolStripMenuItem2.Name = "NewToolStripMenuItem2"
        Me.NewToolStripMenuItem2.Size = New System.Drawing.Size(143, 22)
        Me.NewToolStripMenuItem2.Text = "New"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.OpenToolStripMenuItem1.Text = "Open"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.SaveAsToolStripMenuItem1.Text = "Save as"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'OpenProjectToolStripMenuItem1
        '
        Me.OpenProjectToolStripMenuItem1.Name = "OpenProjectToolStripMenuItem1"
        Me.OpenProjectToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.OpenProjectToolStripMenuItem1.Text = "Open Project"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(140, 6)
        '
        'PropertiesToolStripMenuItem
        '
        Me.PropertiesToolStripMenuItem.Name = "PropertiesToolStripMenuItem"
        Me.PropertiesToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.PropertiesToolStripMenuItem.Text = "Properties"
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        '
        'TmUndoRelease
        '
        '
        'LIM
        '
        Me.LIM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIM.AutoEllipsis = True
        Me.LIM.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.LIM.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIM.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LIM.Location = New System.Drawing.Point(536, 40)
        Me.LIM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LIM.Name = "LIM"
        Me.LIM.Size = New System.Drawing.Size(88, 42)
        Me.LIM.TabIndex = 149
        Me.LIM.Text = "Undo"
        Me.LIM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUC
        '
        Me.LUC.BackColor = System.Drawing.Color.FromArgb(CType(CType(140, Byte), Integer), CType(CType(145, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.LUC.Font = New System.Drawing.Font("Segoe Condensed", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUC.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LUC.Location = New System.Drawing.Point(594, 106)
        Me.LUC.Name = "LUC"
        Me.LUC.Size = New System.Drawing.Size(100, 21)
        Me.LUC.TabIndex = 177
        Me.LUC.Text = "Undo Count"
        Me.LUC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LUC.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(88, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(900, 702)
        Me.Controls.Add(Me.BeldaNixMenu)
        Me.Controls.Add(Me.LIM)
        Me.Controls.Add(Me.LEM)
        Me.Controls.Add(Me.LDM)
        Me.Controls.Add(Me.LCM)
        Me.Controls.Add(Me.LBM)
        Me.Controls.Add(Me.LAM)
        Me.Controls.Add(Me.LHM)
        Me.Controls.Add(Me.LGM)
        Me.Controls.Add(Me.LFM)
        Me.Controls.Add(Me.plColors)
        Me.Controls.Add(Me.LDO)
        Me.Controls.Add(Me.LCO)
        Me.Controls.Add(Me.LBO)
        Me.Controls.Add(Me.LAO)
        Me.Controls.Add(Me.plZavia)
        Me.Controls.Add(Me.plInfo)
        Me.Controls.Add(Me.plPreview)
        Me.Controls.Add(Me.LIX)
        Me.Controls.Add(Me.pbMenu)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.pbMax)
        Me.Controls.Add(Me.pbMini)
        Me.Controls.Add(Me.XI_BX)
        Me.Controls.Add(Me.XI_AX)
        Me.Controls.Add(Me.plStyle)
        Me.Controls.Add(Me.plThemes)
        Me.Controls.Add(Me.plBralerio)
        Me.Controls.Add(Me.lOptionNext)
        Me.Controls.Add(Me.lOptionBack)
        Me.Controls.Add(Me.lStyleNext)
        Me.Controls.Add(Me.lStyleBack)
        Me.Controls.Add(Me.lThemesNext)
        Me.Controls.Add(Me.lThemesBack)
        Me.Controls.Add(Me.LFV)
        Me.Controls.Add(Me.LEV)
        Me.Controls.Add(Me.LDV)
        Me.Controls.Add(Me.LCV)
        Me.Controls.Add(Me.LBV)
        Me.Controls.Add(Me.LAV)
        Me.Controls.Add(Me.LGV)
        Me.Controls.Add(Me.LHV)
        Me.Controls.Add(Me.LIV)
        Me.Controls.Add(Me.LJV)
        Me.Controls.Add(Me.LKV)
        Me.Controls.Add(Me.LLV)
        Me.Controls.Add(Me.LMV)
        Me.Controls.Add(Me.LUC)
        Me.Controls.Add(Me.pbBralerio)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MinimumSize = New System.Drawing.Size(900, 702)
        Me.Name = "frmMain"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BrateNor v1.1.3.3258"
        Me.plBralerio.ResumeLayout(False)
        Me.plBoss.ResumeLayout(False)
        Me.plSearch.ResumeLayout(False)
        Me.plSearch.PerformLayout()
        CType(Me.pbSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plColors.ResumeLayout(False)
        Me.ColorMenu.ResumeLayout(False)
        CType(Me.COL_MIRANDA01A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM10A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_MIX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_BLUE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_GREEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_RED, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_IMAGE03A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_IMAGE01A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_IMAGE02A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CRAZY02A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CRAZY01A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CRAZY03A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CRAZY04A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_ASTON01A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_ASTON02A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_ASTON03A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM09A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM08A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM07A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM06A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM05A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM04A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM03A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM01A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COL_CUSTOM02A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plBuild.ResumeLayout(False)
        Me.plBuild.PerformLayout()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plPreview.ResumeLayout(False)
        CType(Me.XI_Elevation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plInfo.ResumeLayout(False)
        Me.plInfo.PerformLayout()
        CType(Me.pbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.plZavia.ResumeLayout(False)
        Me.plZavia.PerformLayout()
        CType(Me.pbZavia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BeldaNixMenu.ResumeLayout(False)
        Me.BeldaNixMenu.PerformLayout()
        Me.TrayMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
