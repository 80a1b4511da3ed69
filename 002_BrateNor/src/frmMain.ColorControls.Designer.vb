Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents COL_CUSTOM04A As System.Windows.Forms.PictureBox
    Friend WithEvents COL_CUSTOM03A As System.Windows.Forms.PictureBox
    Friend WithEvents COL_CUSTOM01A As System.Windows.Forms.PictureBox
    Friend WithEvents COL_CUSTOM02A As System.Windows.Forms.PictureBox
    Friend WithEvents LAB_RED As System.Windows.Forms.Label
    Friend WithEvents LAB_GREEN As System.Windows.Forms.Label
    Friend WithEvents LAB_BLUE As System.Windows.Forms.Label
    Friend WithEvents COL_BLUE As System.Windows.Forms.TrackBar
    Friend WithEvents COL_GREEN As System.Windows.Forms.TrackBar
    Friend WithEvents COL_RED As System.Windows.Forms.TrackBar
    Friend WithEvents LMM As System.Windows.Forms.Label
    Friend WithEvents pbColors As System.Windows.Forms.PictureBox
    Friend WithEvents LLV As System.Windows.Forms.Label
    Friend WithEvents LCTT As System.Windows.Forms.Label
    Friend WithEvents XIGREF As System.Windows.Forms.RichTextBox
    Friend WithEvents dlgCustomColors As System.Windows.Forms.ColorDialog
    Friend WithEvents BeldaNixMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomFontsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BuildOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XITemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentFilesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VariableTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomColorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeadOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LMV As System.Windows.Forms.Label
    Friend WithEvents XICommunicateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
