Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents plBralerio As System.Windows.Forms.Panel
    Friend WithEvents plThemes As System.Windows.Forms.Panel
    Friend WithEvents plBuild As System.Windows.Forms.Panel
    Friend WithEvents plStyle As System.Windows.Forms.Panel
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents pbMax As System.Windows.Forms.PictureBox
    Friend WithEvents XI_BX As System.Windows.Forms.PictureBox
    Friend WithEvents XI_AX As System.Windows.Forms.PictureBox
    Friend WithEvents pbMini As System.Windows.Forms.PictureBox
    Friend WithEvents pbBralerio As System.Windows.Forms.PictureBox
    Friend WithEvents pbMenu As System.Windows.Forms.PictureBox
    Friend WithEvents LAV As System.Windows.Forms.Label
    Friend WithEvents LBV As System.Windows.Forms.Label
    Friend WithEvents LCV As System.Windows.Forms.Label
    Friend WithEvents LDV As System.Windows.Forms.Label
    Friend WithEvents LIX As System.Windows.Forms.Label
    Friend WithEvents LAM As System.Windows.Forms.Label
    Friend WithEvents LBM As System.Windows.Forms.Label
    Friend WithEvents LDM As System.Windows.Forms.Label
    Friend WithEvents LCM As System.Windows.Forms.Label
    Friend WithEvents LFM As System.Windows.Forms.Label
    Friend WithEvents LEM As System.Windows.Forms.Label
    Friend WithEvents plPreview As System.Windows.Forms.Panel
    Friend WithEvents plInfo As System.Windows.Forms.Panel
    Friend WithEvents plZavia As System.Windows.Forms.Panel
    Friend WithEvents LEV As System.Windows.Forms.Label
    Friend WithEvents LFV As System.Windows.Forms.Label
    Friend WithEvents LGM As System.Windows.Forms.Label
    Friend WithEvents LAO As System.Windows.Forms.Label
    Friend WithEvents LBO As System.Windows.Forms.Label
    Friend WithEvents LDO As System.Windows.Forms.Label
    Friend WithEvents LCO As System.Windows.Forms.Label
    Friend WithEvents lThemesBack As System.Windows.Forms.Label
    Friend WithEvents lThemesNext As System.Windows.Forms.Label
    Friend WithEvents lStyleNext As System.Windows.Forms.Label
    Friend WithEvents lStyleBack As System.Windows.Forms.Label
    Friend WithEvents lOptionNext As System.Windows.Forms.Label
    Friend WithEvents lOptionBack As System.Windows.Forms.Label
    Friend WithEvents LGV As System.Windows.Forms.Label
End Class
