Partial Class Heads
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TAHW = New System.Windows.Forms.TextBox()
        Me.TAHF = New System.Windows.Forms.TextBox()
        Me.TBHF = New System.Windows.Forms.TextBox()
        Me.TBHW = New System.Windows.Forms.TextBox()
        Me.TCHF = New System.Windows.Forms.TextBox()
        Me.TCHW = New System.Windows.Forms.TextBox()
        Me.TDHF = New System.Windows.Forms.TextBox()
        Me.TDHW = New System.Windows.Forms.TextBox()
        Me.TEHF = New System.Windows.Forms.TextBox()
        Me.TEHW = New System.Windows.Forms.TextBox()
        Me.TFHF = New System.Windows.Forms.TextBox()
        Me.TFHW = New System.Windows.Forms.TextBox()
        Me.TGHF = New System.Windows.Forms.TextBox()
        Me.TGHW = New System.Windows.Forms.TextBox()
        Me.THHF = New System.Windows.Forms.TextBox()
        Me.THHW = New System.Windows.Forms.TextBox()
        Me.TIHF = New System.Windows.Forms.TextBox()
        Me.TIHW = New System.Windows.Forms.TextBox()
        Me.TIHT = New System.Windows.Forms.TextBox()
        Me.THHT = New System.Windows.Forms.TextBox()
        Me.TGHT = New System.Windows.Forms.TextBox()
        Me.TFHT = New System.Windows.Forms.TextBox()
        Me.TEHT = New System.Windows.Forms.TextBox()
        Me.TDHT = New System.Windows.Forms.TextBox()
        Me.TCHT = New System.Windows.Forms.TextBox()
        Me.TBHT = New System.Windows.Forms.TextBox()
        Me.TAHT = New System.Windows.Forms.TextBox()
        Me.TXHR = New System.Windows.Forms.TextBox()
        Me.TmUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.pbBralerio = New System.Windows.Forms.PictureBox()
        Me.pbClose = New System.Windows.Forms.PictureBox()
        Me.XI_BX = New System.Windows.Forms.PictureBox()
        Me.XI_AX = New System.Windows.Forms.PictureBox()
        Me.LANT = New System.Windows.Forms.Label()
        Me.LBNT = New System.Windows.Forms.Label()
        Me.LCNT = New System.Windows.Forms.Label()
        Me.LAH = New System.Windows.Forms.Label()
        Me.LBH = New System.Windows.Forms.Label()
        Me.LDH = New System.Windows.Forms.Label()
        Me.LCH = New System.Windows.Forms.Label()
        Me.LFH = New System.Windows.Forms.Label()
        Me.LEH = New System.Windows.Forms.Label()
        Me.LHH = New System.Windows.Forms.Label()
        Me.LGH = New System.Windows.Forms.Label()
        Me.LIH = New System.Windows.Forms.Label()
        Me.PAHS = New System.Windows.Forms.PictureBox()
        Me.PBHS = New System.Windows.Forms.PictureBox()
        Me.PCHS = New System.Windows.Forms.PictureBox()
        Me.PFHS = New System.Windows.Forms.PictureBox()
        Me.PEHS = New System.Windows.Forms.PictureBox()
        Me.PDHS = New System.Windows.Forms.PictureBox()
        Me.PIHS = New System.Windows.Forms.PictureBox()
        Me.PHHS = New System.Windows.Forms.PictureBox()
        Me.PGHS = New System.Windows.Forms.PictureBox()
        Me.TIRA = New System.Windows.Forms.TextBox()
        Me.THRA = New System.Windows.Forms.TextBox()
        Me.TGRA = New System.Windows.Forms.TextBox()
        Me.TFRA = New System.Windows.Forms.TextBox()
        Me.TERA = New System.Windows.Forms.TextBox()
        Me.TDRA = New System.Windows.Forms.TextBox()
        Me.TCRA = New System.Windows.Forms.TextBox()
        Me.TBRA = New System.Windows.Forms.TextBox()
        Me.TARA = New System.Windows.Forms.TextBox()
        Me.TIHA = New System.Windows.Forms.TextBox()
        Me.THHA = New System.Windows.Forms.TextBox()
        Me.TGHA = New System.Windows.Forms.TextBox()
        Me.TFHA = New System.Windows.Forms.TextBox()
        Me.TEHA = New System.Windows.Forms.TextBox()
        Me.TDHA = New System.Windows.Forms.TextBox()
        Me.TCHA = New System.Windows.Forms.TextBox()
        Me.TBHA = New System.Windows.Forms.TextBox()
        Me.TAHA = New System.Windows.Forms.TextBox()
        Me.LDNT = New System.Windows.Forms.Label()
        Me.TIRM = New System.Windows.Forms.TextBox()
        Me.THRM = New System.Windows.Forms.TextBox()
        Me.TGRM = New System.Windows.Forms.TextBox()
        Me.TFRM = New System.Windows.Forms.TextBox()
        Me.TERM = New System.Windows.Forms.TextBox()
        Me.TDRM = New System.Windows.Forms.TextBox()
        Me.TCRM = New System.Windows.Forms.TextBox()
        Me.TBRM = New System.Windows.Forms.TextBox()
        Me.TARM = New System.Windows.Forms.TextBox()
        Me.LFNT = New System.Windows.Forms.Label()
        Me.TIRFF = New System.Windows.Forms.TextBox()
        Me.THRFF = New System.Windows.Forms.TextBox()
        Me.TGRFF = New System.Windows.Forms.TextBox()
        Me.TFRFF = New System.Windows.Forms.TextBox()
        Me.TERFF = New System.Windows.Forms.TextBox()
        Me.TDRFF = New System.Windows.Forms.TextBox()
        Me.TCRFF = New System.Windows.Forms.TextBox()
        Me.TBRFF = New System.Windows.Forms.TextBox()
        Me.TARFF = New System.Windows.Forms.TextBox()
        Me.TIHFF = New System.Windows.Forms.TextBox()
        Me.THHFF = New System.Windows.Forms.TextBox()
        Me.TGHFF = New System.Windows.Forms.TextBox()
        Me.TFHFF = New System.Windows.Forms.TextBox()
        Me.TEHFF = New System.Windows.Forms.TextBox()
        Me.TDHFF = New System.Windows.Forms.TextBox()
        Me.TCHFF = New System.Windows.Forms.TextBox()
        Me.TBHFF = New System.Windows.Forms.TextBox()
        Me.TAHFF = New System.Windows.Forms.TextBox()
        Me.LGNT = New System.Windows.Forms.Label()
        Me.LLNT = New System.Windows.Forms.Label()
        Me.LMNT = New System.Windows.Forms.Label()
        Me.LNNT = New System.Windows.Forms.Label()
        Me.LONT = New System.Windows.Forms.Label()
        Me.LPNT = New System.Windows.Forms.Label()
        Me.LRNT = New System.Windows.Forms.Label()
        Me.LQNT = New System.Windows.Forms.Label()
        Me.LHNT = New System.Windows.Forms.Label()
        Me.TIHFS = New System.Windows.Forms.TextBox()
        Me.THHFS = New System.Windows.Forms.TextBox()
        Me.TGHFS = New System.Windows.Forms.TextBox()
        Me.TFHFS = New System.Windows.Forms.TextBox()
        Me.TEHFS = New System.Windows.Forms.TextBox()
        Me.TDHFS = New System.Windows.Forms.TextBox()
        Me.TCHFS = New System.Windows.Forms.TextBox()
        Me.TBHFS = New System.Windows.Forms.TextBox()
        Me.TAHFS = New System.Windows.Forms.TextBox()
        Me.TARS = New System.Windows.Forms.TextBox()
        Me.TARR = New System.Windows.Forms.TextBox()
        Me.LSNT = New System.Windows.Forms.Label()
        Me.LTNT = New System.Windows.Forms.Label()
        Me.LKNT = New System.Windows.Forms.Label()
        Me.LJNT = New System.Windows.Forms.Label()
        Me.LINT = New System.Windows.Forms.Label()
        Me.LUNT = New System.Windows.Forms.Label()
        Me.TAGW = New System.Windows.Forms.TextBox()
        Me.TMBF = New System.Windows.Forms.TextBox()
        Me.TMAF = New System.Windows.Forms.TextBox()
        Me.LMAA = New System.Windows.Forms.Label()
        Me.LMBA = New System.Windows.Forms.Label()
        Me.pbLine02A = New System.Windows.Forms.PictureBox()
        Me.pbLine01A = New System.Windows.Forms.PictureBox()
        Me.YESMSG = New System.Windows.Forms.Label()
        Me.CANMSG = New System.Windows.Forms.Label()
        Me.LMRM = New System.Windows.Forms.Label()
        Me.TMRM = New System.Windows.Forms.TextBox()
        Me.TmFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PAHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PCHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PFHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PEHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PDHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PIHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PHHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PGHS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLine02A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLine01A, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TAHW
        '
        Me.TAHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHW.Enabled = False
        Me.TAHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHW.Location = New System.Drawing.Point(174, 84)
        Me.TAHW.MaxLength = 4
        Me.TAHW.Name = "TAHW"
        Me.TAHW.Size = New System.Drawing.Size(48, 13)
        Me.TAHW.TabIndex = 0
        Me.TAHW.Text = "70"
        Me.TAHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TAHF
        '
        Me.TAHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHF.Enabled = False
        Me.TAHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHF.Location = New System.Drawing.Point(234, 84)
        Me.TAHF.MaxLength = 4
        Me.TAHF.Name = "TAHF"
        Me.TAHF.Size = New System.Drawing.Size(30, 13)
        Me.TAHF.TabIndex = 1
        Me.TAHF.Text = "-18"
        Me.TAHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHF
        '
        Me.TBHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHF.Enabled = False
        Me.TBHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHF.Location = New System.Drawing.Point(234, 102)
        Me.TBHF.MaxLength = 4
        Me.TBHF.Name = "TBHF"
        Me.TBHF.Size = New System.Drawing.Size(30, 13)
        Me.TBHF.TabIndex = 9
        Me.TBHF.Text = "10"
        Me.TBHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHW
        '
        Me.TBHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHW.Enabled = False
        Me.TBHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHW.Location = New System.Drawing.Point(174, 102)
        Me.TBHW.MaxLength = 4
        Me.TBHW.Name = "TBHW"
        Me.TBHW.Size = New System.Drawing.Size(48, 13)
        Me.TBHW.TabIndex = 8
        Me.TBHW.Text = "220"
        Me.TBHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHF
        '
        Me.TCHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHF.Enabled = False
        Me.TCHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHF.Location = New System.Drawing.Point(234, 120)
        Me.TCHF.MaxLength = 4
        Me.TCHF.Name = "TCHF"
        Me.TCHF.Size = New System.Drawing.Size(30, 13)
        Me.TCHF.TabIndex = 17
        Me.TCHF.Text = "10"
        Me.TCHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHW
        '
        Me.TCHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHW.Enabled = False
        Me.TCHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHW.Location = New System.Drawing.Point(174, 120)
        Me.TCHW.MaxLength = 4
        Me.TCHW.Name = "TCHW"
        Me.TCHW.Size = New System.Drawing.Size(48, 13)
        Me.TCHW.TabIndex = 16
        Me.TCHW.Text = "90"
        Me.TCHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHF
        '
        Me.TDHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHF.Enabled = False
        Me.TDHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHF.Location = New System.Drawing.Point(234, 138)
        Me.TDHF.MaxLength = 4
        Me.TDHF.Name = "TDHF"
        Me.TDHF.Size = New System.Drawing.Size(30, 13)
        Me.TDHF.TabIndex = 25
        Me.TDHF.Text = "0"
        Me.TDHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHW
        '
        Me.TDHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHW.Enabled = False
        Me.TDHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHW.Location = New System.Drawing.Point(174, 138)
        Me.TDHW.MaxLength = 4
        Me.TDHW.Name = "TDHW"
        Me.TDHW.Size = New System.Drawing.Size(48, 13)
        Me.TDHW.TabIndex = 24
        Me.TDHW.Text = "90"
        Me.TDHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHF
        '
        Me.TEHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHF.Enabled = False
        Me.TEHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHF.Location = New System.Drawing.Point(234, 156)
        Me.TEHF.MaxLength = 4
        Me.TEHF.Name = "TEHF"
        Me.TEHF.Size = New System.Drawing.Size(30, 13)
        Me.TEHF.TabIndex = 33
        Me.TEHF.Text = "0"
        Me.TEHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHW
        '
        Me.TEHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHW.Enabled = False
        Me.TEHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHW.Location = New System.Drawing.Point(174, 156)
        Me.TEHW.MaxLength = 4
        Me.TEHW.Name = "TEHW"
        Me.TEHW.Size = New System.Drawing.Size(48, 13)
        Me.TEHW.TabIndex = 32
        Me.TEHW.Text = "90"
        Me.TEHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHF
        '
        Me.TFHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHF.Enabled = False
        Me.TFHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHF.Location = New System.Drawing.Point(234, 174)
        Me.TFHF.MaxLength = 4
        Me.TFHF.Name = "TFHF"
        Me.TFHF.Size = New System.Drawing.Size(30, 13)
        Me.TFHF.TabIndex = 41
        Me.TFHF.Text = "0"
        Me.TFHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHW
        '
        Me.TFHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHW.Enabled = False
        Me.TFHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHW.Location = New System.Drawing.Point(174, 174)
        Me.TFHW.MaxLength = 4
        Me.TFHW.Name = "TFHW"
        Me.TFHW.Size = New System.Drawing.Size(48, 13)
        Me.TFHW.TabIndex = 40
        Me.TFHW.Text = "90"
        Me.TFHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHF
        '
        Me.TGHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHF.Enabled = False
        Me.TGHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHF.Location = New System.Drawing.Point(234, 192)
        Me.TGHF.MaxLength = 4
        Me.TGHF.Name = "TGHF"
        Me.TGHF.Size = New System.Drawing.Size(30, 13)
        Me.TGHF.TabIndex = 49
        Me.TGHF.Text = "0"
        Me.TGHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHW
        '
        Me.TGHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHW.Enabled = False
        Me.TGHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHW.Location = New System.Drawing.Point(174, 192)
        Me.TGHW.MaxLength = 4
        Me.TGHW.Name = "TGHW"
        Me.TGHW.Size = New System.Drawing.Size(48, 13)
        Me.TGHW.TabIndex = 48
        Me.TGHW.Text = "90"
        Me.TGHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHF
        '
        Me.THHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHF.Enabled = False
        Me.THHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHF.Location = New System.Drawing.Point(234, 210)
        Me.THHF.MaxLength = 4
        Me.THHF.Name = "THHF"
        Me.THHF.Size = New System.Drawing.Size(30, 13)
        Me.THHF.TabIndex = 57
        Me.THHF.Text = "0"
        Me.THHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHW
        '
        Me.THHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHW.Enabled = False
        Me.THHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHW.Location = New System.Drawing.Point(174, 210)
        Me.THHW.MaxLength = 4
        Me.THHW.Name = "THHW"
        Me.THHW.Size = New System.Drawing.Size(48, 13)
        Me.THHW.TabIndex = 56
        Me.THHW.Text = "90"
        Me.THHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIHF
        '
        Me.TIHF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHF.Enabled = False
        Me.TIHF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHF.Location = New System.Drawing.Point(234, 228)
        Me.TIHF.MaxLength = 4
        Me.TIHF.Name = "TIHF"
        Me.TIHF.Size = New System.Drawing.Size(30, 13)
        Me.TIHF.TabIndex = 65
        Me.TIHF.Text = "0"
        Me.TIHF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIHW
        '
        Me.TIHW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHW.Enabled = False
        Me.TIHW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHW.Location = New System.Drawing.Point(174, 228)
        Me.TIHW.MaxLength = 4
        Me.TIHW.Name = "TIHW"
        Me.TIHW.Size = New System.Drawing.Size(48, 13)
        Me.TIHW.TabIndex = 64
        Me.TIHW.Text = "90"
        Me.TIHW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIHT
        '
        Me.TIHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHT.Enabled = False
        Me.TIHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHT.Location = New System.Drawing.Point(72, 228)
        Me.TIHT.MaxLength = 60
        Me.TIHT.Name = "TIHT"
        Me.TIHT.Size = New System.Drawing.Size(90, 13)
        Me.TIHT.TabIndex = 64
        Me.TIHT.Text = "BeldaNix"
        Me.TIHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHT
        '
        Me.THHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHT.Enabled = False
        Me.THHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHT.Location = New System.Drawing.Point(72, 210)
        Me.THHT.MaxLength = 60
        Me.THHT.Name = "THHT"
        Me.THHT.Size = New System.Drawing.Size(90, 13)
        Me.THHT.TabIndex = 56
        Me.THHT.Text = "BeldaNix"
        Me.THHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHT
        '
        Me.TGHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHT.Enabled = False
        Me.TGHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHT.Location = New System.Drawing.Point(72, 192)
        Me.TGHT.MaxLength = 60
        Me.TGHT.Name = "TGHT"
        Me.TGHT.Size = New System.Drawing.Size(90, 13)
        Me.TGHT.TabIndex = 48
        Me.TGHT.Text = "BeldaNix"
        Me.TGHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHT
        '
        Me.TFHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHT.Enabled = False
        Me.TFHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHT.Location = New System.Drawing.Point(72, 174)
        Me.TFHT.MaxLength = 60
        Me.TFHT.Name = "TFHT"
        Me.TFHT.Size = New System.Drawing.Size(90, 13)
        Me.TFHT.TabIndex = 40
        Me.TFHT.Text = "BeldaNix"
        Me.TFHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHT
        '
        Me.TEHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHT.Enabled = False
        Me.TEHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHT.Location = New System.Drawing.Point(72, 156)
        Me.TEHT.MaxLength = 60
        Me.TEHT.Name = "TEHT"
        Me.TEHT.Size = New System.Drawing.Size(90, 13)
        Me.TEHT.TabIndex = 32
        Me.TEHT.Text = "BeldaNix"
        Me.TEHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHT
        '
        Me.TDHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHT.Enabled = False
        Me.TDHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHT.Location = New System.Drawing.Point(72, 138)
        Me.TDHT.MaxLength = 60
        Me.TDHT.Name = "TDHT"
        Me.TDHT.Size = New System.Drawing.Size(90, 13)
        Me.TDHT.TabIndex = 24
        Me.TDHT.Text = "BeldaNix"
        Me.TDHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHT
        '
        Me.TCHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHT.Enabled = False
        Me.TCHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHT.Location = New System.Drawing.Point(72, 120)
        Me.TCHT.MaxLength = 60
        Me.TCHT.Name = "TCHT"
        Me.TCHT.Size = New System.Drawing.Size(90, 13)
        Me.TCHT.TabIndex = 16
        Me.TCHT.Text = "BeldaNix"
        Me.TCHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHT
        '
        Me.TBHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHT.Enabled = False
        Me.TBHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHT.Location = New System.Drawing.Point(72, 102)
        Me.TBHT.MaxLength = 60
        Me.TBHT.Name = "TBHT"
        Me.TBHT.Size = New System.Drawing.Size(90, 13)
        Me.TBHT.TabIndex = 8
        Me.TBHT.Text = "BeldaNix"
        Me.TBHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TAHT
        '
        Me.TAHT.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHT.Enabled = False
        Me.TAHT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHT.Location = New System.Drawing.Point(72, 84)
        Me.TAHT.MaxLength = 60
        Me.TAHT.Name = "TAHT"
        Me.TAHT.Size = New System.Drawing.Size(90, 13)
        Me.TAHT.TabIndex = 0
        Me.TAHT.Text = "#"
        Me.TAHT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TXHR
        '
        Me.TXHR.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TXHR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TXHR.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TXHR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TXHR.Location = New System.Drawing.Point(72, 312)
        Me.TXHR.MaxLength = 100
        Me.TXHR.Name = "TXHR"
        Me.TXHR.Size = New System.Drawing.Size(234, 13)
        Me.TXHR.TabIndex = 73
        Me.TXHR.Text = "Virtual design..."
        Me.TXHR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pbBralerio
        '
        Me.pbBralerio.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbBralerio.Location = New System.Drawing.Point(3, 32)
        Me.pbBralerio.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbBralerio.Name = "pbBralerio"
        Me.pbBralerio.Size = New System.Drawing.Size(604, 382)
        Me.pbBralerio.TabIndex = 188
        Me.pbBralerio.TabStop = False
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbClose.Location = New System.Drawing.Point(575, 6)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(24, 18)
        Me.pbClose.TabIndex = 189
        Me.pbClose.TabStop = False
        '
        'XI_BX
        '
        Me.XI_BX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XI_BX.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.XI_BX.Location = New System.Drawing.Point(446, 0)
        Me.XI_BX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_BX.Name = "XI_BX"
        Me.XI_BX.Size = New System.Drawing.Size(165, 30)
        Me.XI_BX.TabIndex = 190
        Me.XI_BX.TabStop = False
        '
        'XI_AX
        '
        Me.XI_AX.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.XI_AX.Dock = System.Windows.Forms.DockStyle.Top
        Me.XI_AX.Location = New System.Drawing.Point(0, 0)
        Me.XI_AX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_AX.Name = "XI_AX"
        Me.XI_AX.Size = New System.Drawing.Size(610, 30)
        Me.XI_AX.TabIndex = 191
        Me.XI_AX.TabStop = False
        '
        'LANT
        '
        Me.LANT.AutoEllipsis = True
        Me.LANT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LANT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LANT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LANT.Location = New System.Drawing.Point(66, 60)
        Me.LANT.Name = "LANT"
        Me.LANT.Size = New System.Drawing.Size(90, 13)
        Me.LANT.TabIndex = 192
        Me.LANT.Text = "Head Text:"
        Me.LANT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBNT
        '
        Me.LBNT.AutoEllipsis = True
        Me.LBNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LBNT.Location = New System.Drawing.Point(168, 60)
        Me.LBNT.Name = "LBNT"
        Me.LBNT.Size = New System.Drawing.Size(48, 13)
        Me.LBNT.TabIndex = 193
        Me.LBNT.Text = "Width:"
        Me.LBNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCNT
        '
        Me.LCNT.AutoEllipsis = True
        Me.LCNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCNT.Location = New System.Drawing.Point(228, 60)
        Me.LCNT.Name = "LCNT"
        Me.LCNT.Size = New System.Drawing.Size(36, 13)
        Me.LCNT.TabIndex = 194
        Me.LCNT.Text = "Float:"
        Me.LCNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LAH
        '
        Me.LAH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAH.Location = New System.Drawing.Point(36, 84)
        Me.LAH.Name = "LAH"
        Me.LAH.Size = New System.Drawing.Size(22, 13)
        Me.LAH.TabIndex = 195
        Me.LAH.Text = "A:"
        Me.LAH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LBH
        '
        Me.LBH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LBH.Location = New System.Drawing.Point(36, 102)
        Me.LBH.Name = "LBH"
        Me.LBH.Size = New System.Drawing.Size(22, 13)
        Me.LBH.TabIndex = 196
        Me.LBH.Text = "B:"
        Me.LBH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDH
        '
        Me.LDH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LDH.Location = New System.Drawing.Point(36, 138)
        Me.LDH.Name = "LDH"
        Me.LDH.Size = New System.Drawing.Size(22, 13)
        Me.LDH.TabIndex = 198
        Me.LDH.Text = "D:"
        Me.LDH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCH
        '
        Me.LCH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCH.Location = New System.Drawing.Point(36, 120)
        Me.LCH.Name = "LCH"
        Me.LCH.Size = New System.Drawing.Size(22, 13)
        Me.LCH.TabIndex = 197
        Me.LCH.Text = "C:"
        Me.LCH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFH
        '
        Me.LFH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LFH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LFH.Location = New System.Drawing.Point(36, 174)
        Me.LFH.Name = "LFH"
        Me.LFH.Size = New System.Drawing.Size(22, 13)
        Me.LFH.TabIndex = 200
        Me.LFH.Text = "F:"
        Me.LFH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LEH
        '
        Me.LEH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LEH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LEH.Location = New System.Drawing.Point(36, 156)
        Me.LEH.Name = "LEH"
        Me.LEH.Size = New System.Drawing.Size(22, 13)
        Me.LEH.TabIndex = 199
        Me.LEH.Text = "E:"
        Me.LEH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LHH
        '
        Me.LHH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LHH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LHH.Location = New System.Drawing.Point(36, 210)
        Me.LHH.Name = "LHH"
        Me.LHH.Size = New System.Drawing.Size(22, 13)
        Me.LHH.TabIndex = 202
        Me.LHH.Text = "H:"
        Me.LHH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LGH
        '
        Me.LGH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LGH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LGH.Location = New System.Drawing.Point(36, 192)
        Me.LGH.Name = "LGH"
        Me.LGH.Size = New System.Drawing.Size(22, 13)
        Me.LGH.TabIndex = 201
        Me.LGH.Text = "G:"
        Me.LGH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LIH
        '
        Me.LIH.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LIH.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LIH.Location = New System.Drawing.Point(36, 228)
        Me.LIH.Name = "LIH"
        Me.LIH.Size = New System.Drawing.Size(22, 13)
        Me.LIH.TabIndex = 203
        Me.LIH.Text = "I:"
        Me.LIH.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PAHS
        '
        Me.PAHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PAHS.Location = New System.Drawing.Point(570, 78)
        Me.PAHS.Name = "PAHS"
        Me.PAHS.Size = New System.Drawing.Size(16, 16)
        Me.PAHS.TabIndex = 204
        Me.PAHS.TabStop = False
        '
        'PBHS
        '
        Me.PBHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PBHS.Location = New System.Drawing.Point(570, 96)
        Me.PBHS.Name = "PBHS"
        Me.PBHS.Size = New System.Drawing.Size(16, 16)
        Me.PBHS.TabIndex = 205
        Me.PBHS.TabStop = False
        '
        'PCHS
        '
        Me.PCHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PCHS.Location = New System.Drawing.Point(570, 114)
        Me.PCHS.Name = "PCHS"
        Me.PCHS.Size = New System.Drawing.Size(16, 16)
        Me.PCHS.TabIndex = 206
        Me.PCHS.TabStop = False
        '
        'PFHS
        '
        Me.PFHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PFHS.Location = New System.Drawing.Point(570, 168)
        Me.PFHS.Name = "PFHS"
        Me.PFHS.Size = New System.Drawing.Size(16, 16)
        Me.PFHS.TabIndex = 209
        Me.PFHS.TabStop = False
        '
        'PEHS
        '
        Me.PEHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PEHS.Location = New System.Drawing.Point(570, 150)
        Me.PEHS.Name = "PEHS"
        Me.PEHS.Size = New System.Drawing.Size(16, 16)
        Me.PEHS.TabIndex = 208
        Me.PEHS.TabStop = False
        '
        'PDHS
        '
        Me.PDHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PDHS.Location = New System.Drawing.Point(570, 132)
        Me.PDHS.Name = "PDHS"
        Me.PDHS.Size = New System.Drawing.Size(16, 16)
        Me.PDHS.TabIndex = 207
        Me.PDHS.TabStop = False
        '
        'PIHS
        '
        Me.PIHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PIHS.Location = New System.Drawing.Point(570, 222)
        Me.PIHS.Name = "PIHS"
        Me.PIHS.Size = New System.Drawing.Size(16, 16)
        Me.PIHS.TabIndex = 212
        Me.PIHS.TabStop = False
        '
        'PHHS
        '
        Me.PHHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PHHS.Location = New System.Drawing.Point(570, 204)
        Me.PHHS.Name = "PHHS"
        Me.PHHS.Size = New System.Drawing.Size(16, 16)
        Me.PHHS.TabIndex = 211
        Me.PHHS.TabStop = False
        '
        'PGHS
        '
        Me.PGHS.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PGHS.Location = New System.Drawing.Point(570, 186)
        Me.PGHS.Name = "PGHS"
        Me.PGHS.Size = New System.Drawing.Size(16, 16)
        Me.PGHS.TabIndex = 210
        Me.PGHS.TabStop = False
        '
        'TIRA
        '
        Me.TIRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIRA.Enabled = False
        Me.TIRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIRA.Location = New System.Drawing.Point(318, 228)
        Me.TIRA.MaxLength = 1
        Me.TIRA.Name = "TIRA"
        Me.TIRA.Size = New System.Drawing.Size(30, 13)
        Me.TIRA.TabIndex = 68
        Me.TIRA.Text = "1"
        Me.TIRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THRA
        '
        Me.THRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THRA.Enabled = False
        Me.THRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THRA.Location = New System.Drawing.Point(318, 210)
        Me.THRA.MaxLength = 1
        Me.THRA.Name = "THRA"
        Me.THRA.Size = New System.Drawing.Size(30, 13)
        Me.THRA.TabIndex = 59
        Me.THRA.Text = "1"
        Me.THRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGRA
        '
        Me.TGRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGRA.Enabled = False
        Me.TGRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGRA.Location = New System.Drawing.Point(318, 192)
        Me.TGRA.MaxLength = 1
        Me.TGRA.Name = "TGRA"
        Me.TGRA.Size = New System.Drawing.Size(30, 13)
        Me.TGRA.TabIndex = 51
        Me.TGRA.Text = "1"
        Me.TGRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFRA
        '
        Me.TFRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFRA.Enabled = False
        Me.TFRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFRA.Location = New System.Drawing.Point(318, 174)
        Me.TFRA.MaxLength = 1
        Me.TFRA.Name = "TFRA"
        Me.TFRA.Size = New System.Drawing.Size(30, 13)
        Me.TFRA.TabIndex = 43
        Me.TFRA.Text = "1"
        Me.TFRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TERA
        '
        Me.TERA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TERA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TERA.Enabled = False
        Me.TERA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TERA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TERA.Location = New System.Drawing.Point(318, 156)
        Me.TERA.MaxLength = 1
        Me.TERA.Name = "TERA"
        Me.TERA.Size = New System.Drawing.Size(30, 13)
        Me.TERA.TabIndex = 35
        Me.TERA.Text = "1"
        Me.TERA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDRA
        '
        Me.TDRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDRA.Enabled = False
        Me.TDRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDRA.Location = New System.Drawing.Point(318, 138)
        Me.TDRA.MaxLength = 1
        Me.TDRA.Name = "TDRA"
        Me.TDRA.Size = New System.Drawing.Size(30, 13)
        Me.TDRA.TabIndex = 27
        Me.TDRA.Text = "1"
        Me.TDRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCRA
        '
        Me.TCRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCRA.Enabled = False
        Me.TCRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCRA.Location = New System.Drawing.Point(318, 120)
        Me.TCRA.MaxLength = 1
        Me.TCRA.Name = "TCRA"
        Me.TCRA.Size = New System.Drawing.Size(30, 13)
        Me.TCRA.TabIndex = 19
        Me.TCRA.Text = "1"
        Me.TCRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBRA
        '
        Me.TBRA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBRA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBRA.Enabled = False
        Me.TBRA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBRA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBRA.Location = New System.Drawing.Point(318, 102)
        Me.TBRA.MaxLength = 1
        Me.TBRA.Name = "TBRA"
        Me.TBRA.Size = New System.Drawing.Size(30, 13)
        Me.TBRA.TabIndex = 11
        Me.TBRA.Text = "1"
        Me.TBRA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TARA
        '
        Me.TARA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TARA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TARA.Enabled = False
        Me.TARA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TARA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TARA.Location = New System.Drawing.Point(318, 84)
        Me.TARA.MaxLength = 1
        Me.TARA.Name = "TARA"
        Me.TARA.Size = New System.Drawing.Size(30, 13)
        Me.TARA.TabIndex = 3
        Me.TARA.Text = "1"
        Me.TARA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIHA
        '
        Me.TIHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHA.Enabled = False
        Me.TIHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHA.Location = New System.Drawing.Point(276, 228)
        Me.TIHA.MaxLength = 1
        Me.TIHA.Name = "TIHA"
        Me.TIHA.Size = New System.Drawing.Size(30, 13)
        Me.TIHA.TabIndex = 67
        Me.TIHA.Text = "1"
        Me.TIHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHA
        '
        Me.THHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHA.Enabled = False
        Me.THHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHA.Location = New System.Drawing.Point(276, 210)
        Me.THHA.MaxLength = 1
        Me.THHA.Name = "THHA"
        Me.THHA.Size = New System.Drawing.Size(30, 13)
        Me.THHA.TabIndex = 58
        Me.THHA.Text = "1"
        Me.THHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHA
        '
        Me.TGHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHA.Enabled = False
        Me.TGHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHA.Location = New System.Drawing.Point(276, 192)
        Me.TGHA.MaxLength = 1
        Me.TGHA.Name = "TGHA"
        Me.TGHA.Size = New System.Drawing.Size(30, 13)
        Me.TGHA.TabIndex = 50
        Me.TGHA.Text = "1"
        Me.TGHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHA
        '
        Me.TFHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHA.Enabled = False
        Me.TFHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHA.Location = New System.Drawing.Point(276, 174)
        Me.TFHA.MaxLength = 1
        Me.TFHA.Name = "TFHA"
        Me.TFHA.Size = New System.Drawing.Size(30, 13)
        Me.TFHA.TabIndex = 42
        Me.TFHA.Text = "1"
        Me.TFHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHA
        '
        Me.TEHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHA.Enabled = False
        Me.TEHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHA.Location = New System.Drawing.Point(276, 156)
        Me.TEHA.MaxLength = 1
        Me.TEHA.Name = "TEHA"
        Me.TEHA.Size = New System.Drawing.Size(30, 13)
        Me.TEHA.TabIndex = 34
        Me.TEHA.Text = "1"
        Me.TEHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHA
        '
        Me.TDHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHA.Enabled = False
        Me.TDHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHA.Location = New System.Drawing.Point(276, 138)
        Me.TDHA.MaxLength = 1
        Me.TDHA.Name = "TDHA"
        Me.TDHA.Size = New System.Drawing.Size(30, 13)
        Me.TDHA.TabIndex = 26
        Me.TDHA.Text = "1"
        Me.TDHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHA
        '
        Me.TCHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHA.Enabled = False
        Me.TCHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHA.Location = New System.Drawing.Point(276, 120)
        Me.TCHA.MaxLength = 1
        Me.TCHA.Name = "TCHA"
        Me.TCHA.Size = New System.Drawing.Size(30, 13)
        Me.TCHA.TabIndex = 18
        Me.TCHA.Text = "1"
        Me.TCHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHA
        '
        Me.TBHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHA.Enabled = False
        Me.TBHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHA.Location = New System.Drawing.Point(276, 102)
        Me.TBHA.MaxLength = 1
        Me.TBHA.Name = "TBHA"
        Me.TBHA.Size = New System.Drawing.Size(30, 13)
        Me.TBHA.TabIndex = 10
        Me.TBHA.Text = "1"
        Me.TBHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TAHA
        '
        Me.TAHA.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHA.Enabled = False
        Me.TAHA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHA.Location = New System.Drawing.Point(276, 84)
        Me.TAHA.MaxLength = 1
        Me.TAHA.Name = "TAHA"
        Me.TAHA.Size = New System.Drawing.Size(30, 13)
        Me.TAHA.TabIndex = 2
        Me.TAHA.Text = "1"
        Me.TAHA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LDNT
        '
        Me.LDNT.AutoEllipsis = True
        Me.LDNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LDNT.Location = New System.Drawing.Point(276, 60)
        Me.LDNT.Name = "LDNT"
        Me.LDNT.Size = New System.Drawing.Size(72, 13)
        Me.LDNT.TabIndex = 232
        Me.LDNT.Text = "Alignment:"
        Me.LDNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TIRM
        '
        Me.TIRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIRM.Enabled = False
        Me.TIRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIRM.Location = New System.Drawing.Point(378, 228)
        Me.TIRM.MaxLength = 4
        Me.TIRM.Name = "TIRM"
        Me.TIRM.Size = New System.Drawing.Size(30, 13)
        Me.TIRM.TabIndex = 69
        Me.TIRM.Text = "0"
        Me.TIRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THRM
        '
        Me.THRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THRM.Enabled = False
        Me.THRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THRM.Location = New System.Drawing.Point(378, 210)
        Me.THRM.MaxLength = 4
        Me.THRM.Name = "THRM"
        Me.THRM.Size = New System.Drawing.Size(30, 13)
        Me.THRM.TabIndex = 60
        Me.THRM.Text = "0"
        Me.THRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGRM
        '
        Me.TGRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGRM.Enabled = False
        Me.TGRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGRM.Location = New System.Drawing.Point(378, 192)
        Me.TGRM.MaxLength = 4
        Me.TGRM.Name = "TGRM"
        Me.TGRM.Size = New System.Drawing.Size(30, 13)
        Me.TGRM.TabIndex = 52
        Me.TGRM.Text = "0"
        Me.TGRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFRM
        '
        Me.TFRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFRM.Enabled = False
        Me.TFRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFRM.Location = New System.Drawing.Point(378, 174)
        Me.TFRM.MaxLength = 4
        Me.TFRM.Name = "TFRM"
        Me.TFRM.Size = New System.Drawing.Size(30, 13)
        Me.TFRM.TabIndex = 44
        Me.TFRM.Text = "0"
        Me.TFRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TERM
        '
        Me.TERM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TERM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TERM.Enabled = False
        Me.TERM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TERM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TERM.Location = New System.Drawing.Point(378, 156)
        Me.TERM.MaxLength = 4
        Me.TERM.Name = "TERM"
        Me.TERM.Size = New System.Drawing.Size(30, 13)
        Me.TERM.TabIndex = 36
        Me.TERM.Text = "0"
        Me.TERM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDRM
        '
        Me.TDRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDRM.Enabled = False
        Me.TDRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDRM.Location = New System.Drawing.Point(378, 138)
        Me.TDRM.MaxLength = 4
        Me.TDRM.Name = "TDRM"
        Me.TDRM.Size = New System.Drawing.Size(30, 13)
        Me.TDRM.TabIndex = 28
        Me.TDRM.Text = "0"
        Me.TDRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCRM
        '
        Me.TCRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCRM.Enabled = False
        Me.TCRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCRM.Location = New System.Drawing.Point(378, 120)
        Me.TCRM.MaxLength = 4
        Me.TCRM.Name = "TCRM"
        Me.TCRM.Size = New System.Drawing.Size(30, 13)
        Me.TCRM.TabIndex = 20
        Me.TCRM.Text = "0"
        Me.TCRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBRM
        '
        Me.TBRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBRM.Enabled = False
        Me.TBRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBRM.Location = New System.Drawing.Point(378, 102)
        Me.TBRM.MaxLength = 4
        Me.TBRM.Name = "TBRM"
        Me.TBRM.Size = New System.Drawing.Size(30, 13)
        Me.TBRM.TabIndex = 12
        Me.TBRM.Text = "0"
        Me.TBRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TARM
        '
        Me.TARM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TARM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TARM.Enabled = False
        Me.TARM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TARM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TARM.Location = New System.Drawing.Point(378, 84)
        Me.TARM.MaxLength = 4
        Me.TARM.Name = "TARM"
        Me.TARM.Size = New System.Drawing.Size(30, 13)
        Me.TARM.TabIndex = 4
        Me.TARM.Text = "0"
        Me.TARM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LFNT
        '
        Me.LFNT.AutoEllipsis = True
        Me.LFNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LFNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LFNT.Location = New System.Drawing.Point(372, 60)
        Me.LFNT.Name = "LFNT"
        Me.LFNT.Size = New System.Drawing.Size(42, 13)
        Me.LFNT.TabIndex = 242
        Me.LFNT.Text = "Margin:"
        Me.LFNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TIRFF
        '
        Me.TIRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIRFF.Enabled = False
        Me.TIRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIRFF.Location = New System.Drawing.Point(462, 228)
        Me.TIRFF.MaxLength = 4
        Me.TIRFF.Name = "TIRFF"
        Me.TIRFF.Size = New System.Drawing.Size(30, 13)
        Me.TIRFF.TabIndex = 71
        Me.TIRFF.Text = "8"
        Me.TIRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THRFF
        '
        Me.THRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THRFF.Enabled = False
        Me.THRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THRFF.Location = New System.Drawing.Point(462, 210)
        Me.THRFF.MaxLength = 4
        Me.THRFF.Name = "THRFF"
        Me.THRFF.Size = New System.Drawing.Size(30, 13)
        Me.THRFF.TabIndex = 62
        Me.THRFF.Text = "8"
        Me.THRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGRFF
        '
        Me.TGRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGRFF.Enabled = False
        Me.TGRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGRFF.Location = New System.Drawing.Point(462, 192)
        Me.TGRFF.MaxLength = 4
        Me.TGRFF.Name = "TGRFF"
        Me.TGRFF.Size = New System.Drawing.Size(30, 13)
        Me.TGRFF.TabIndex = 54
        Me.TGRFF.Text = "8"
        Me.TGRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFRFF
        '
        Me.TFRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFRFF.Enabled = False
        Me.TFRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFRFF.Location = New System.Drawing.Point(462, 174)
        Me.TFRFF.MaxLength = 4
        Me.TFRFF.Name = "TFRFF"
        Me.TFRFF.Size = New System.Drawing.Size(30, 13)
        Me.TFRFF.TabIndex = 46
        Me.TFRFF.Text = "8"
        Me.TFRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TERFF
        '
        Me.TERFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TERFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TERFF.Enabled = False
        Me.TERFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TERFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TERFF.Location = New System.Drawing.Point(462, 156)
        Me.TERFF.MaxLength = 4
        Me.TERFF.Name = "TERFF"
        Me.TERFF.Size = New System.Drawing.Size(30, 13)
        Me.TERFF.TabIndex = 38
        Me.TERFF.Text = "8"
        Me.TERFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDRFF
        '
        Me.TDRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDRFF.Enabled = False
        Me.TDRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDRFF.Location = New System.Drawing.Point(462, 138)
        Me.TDRFF.MaxLength = 4
        Me.TDRFF.Name = "TDRFF"
        Me.TDRFF.Size = New System.Drawing.Size(30, 13)
        Me.TDRFF.TabIndex = 30
        Me.TDRFF.Text = "8"
        Me.TDRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCRFF
        '
        Me.TCRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCRFF.Enabled = False
        Me.TCRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCRFF.Location = New System.Drawing.Point(462, 120)
        Me.TCRFF.MaxLength = 4
        Me.TCRFF.Name = "TCRFF"
        Me.TCRFF.Size = New System.Drawing.Size(30, 13)
        Me.TCRFF.TabIndex = 22
        Me.TCRFF.Text = "8"
        Me.TCRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBRFF
        '
        Me.TBRFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBRFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBRFF.Enabled = False
        Me.TBRFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBRFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBRFF.Location = New System.Drawing.Point(462, 102)
        Me.TBRFF.MaxLength = 4
        Me.TBRFF.Name = "TBRFF"
        Me.TBRFF.Size = New System.Drawing.Size(30, 13)
        Me.TBRFF.TabIndex = 14
        Me.TBRFF.Text = "8"
        Me.TBRFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TARFF
        '
        Me.TARFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TARFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TARFF.Enabled = False
        Me.TARFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TARFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TARFF.Location = New System.Drawing.Point(462, 84)
        Me.TARFF.MaxLength = 4
        Me.TARFF.Name = "TARFF"
        Me.TARFF.Size = New System.Drawing.Size(30, 13)
        Me.TARFF.TabIndex = 6
        Me.TARFF.Text = "8"
        Me.TARFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TIHFF
        '
        Me.TIHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHFF.Enabled = False
        Me.TIHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHFF.Location = New System.Drawing.Point(420, 228)
        Me.TIHFF.MaxLength = 4
        Me.TIHFF.Name = "TIHFF"
        Me.TIHFF.Size = New System.Drawing.Size(30, 13)
        Me.TIHFF.TabIndex = 70
        Me.TIHFF.Text = "8"
        Me.TIHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHFF
        '
        Me.THHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHFF.Enabled = False
        Me.THHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHFF.Location = New System.Drawing.Point(420, 210)
        Me.THHFF.MaxLength = 4
        Me.THHFF.Name = "THHFF"
        Me.THHFF.Size = New System.Drawing.Size(30, 13)
        Me.THHFF.TabIndex = 61
        Me.THHFF.Text = "8"
        Me.THHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHFF
        '
        Me.TGHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHFF.Enabled = False
        Me.TGHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHFF.Location = New System.Drawing.Point(420, 192)
        Me.TGHFF.MaxLength = 4
        Me.TGHFF.Name = "TGHFF"
        Me.TGHFF.Size = New System.Drawing.Size(30, 13)
        Me.TGHFF.TabIndex = 53
        Me.TGHFF.Text = "8"
        Me.TGHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHFF
        '
        Me.TFHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHFF.Enabled = False
        Me.TFHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHFF.Location = New System.Drawing.Point(420, 174)
        Me.TFHFF.MaxLength = 4
        Me.TFHFF.Name = "TFHFF"
        Me.TFHFF.Size = New System.Drawing.Size(30, 13)
        Me.TFHFF.TabIndex = 45
        Me.TFHFF.Text = "8"
        Me.TFHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHFF
        '
        Me.TEHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHFF.Enabled = False
        Me.TEHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHFF.Location = New System.Drawing.Point(420, 156)
        Me.TEHFF.MaxLength = 4
        Me.TEHFF.Name = "TEHFF"
        Me.TEHFF.Size = New System.Drawing.Size(30, 13)
        Me.TEHFF.TabIndex = 37
        Me.TEHFF.Text = "8"
        Me.TEHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHFF
        '
        Me.TDHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHFF.Enabled = False
        Me.TDHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHFF.Location = New System.Drawing.Point(420, 138)
        Me.TDHFF.MaxLength = 4
        Me.TDHFF.Name = "TDHFF"
        Me.TDHFF.Size = New System.Drawing.Size(30, 13)
        Me.TDHFF.TabIndex = 29
        Me.TDHFF.Text = "8"
        Me.TDHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHFF
        '
        Me.TCHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHFF.Enabled = False
        Me.TCHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHFF.Location = New System.Drawing.Point(420, 120)
        Me.TCHFF.MaxLength = 4
        Me.TCHFF.Name = "TCHFF"
        Me.TCHFF.Size = New System.Drawing.Size(30, 13)
        Me.TCHFF.TabIndex = 21
        Me.TCHFF.Text = "8"
        Me.TCHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHFF
        '
        Me.TBHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHFF.Enabled = False
        Me.TBHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHFF.Location = New System.Drawing.Point(420, 102)
        Me.TBHFF.MaxLength = 4
        Me.TBHFF.Name = "TBHFF"
        Me.TBHFF.Size = New System.Drawing.Size(30, 13)
        Me.TBHFF.TabIndex = 13
        Me.TBHFF.Text = "8"
        Me.TBHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TAHFF
        '
        Me.TAHFF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHFF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHFF.Enabled = False
        Me.TAHFF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHFF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHFF.Location = New System.Drawing.Point(420, 84)
        Me.TAHFF.MaxLength = 4
        Me.TAHFF.Name = "TAHFF"
        Me.TAHFF.Size = New System.Drawing.Size(30, 13)
        Me.TAHFF.TabIndex = 5
        Me.TAHFF.Text = "8"
        Me.TAHFF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LGNT
        '
        Me.LGNT.AutoEllipsis = True
        Me.LGNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LGNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LGNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LGNT.Location = New System.Drawing.Point(420, 60)
        Me.LGNT.Name = "LGNT"
        Me.LGNT.Size = New System.Drawing.Size(72, 13)
        Me.LGNT.TabIndex = 261
        Me.LGNT.Text = "Font Size:"
        Me.LGNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLNT
        '
        Me.LLNT.AutoEllipsis = True
        Me.LLNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LLNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LLNT.Location = New System.Drawing.Point(270, 252)
        Me.LLNT.Name = "LLNT"
        Me.LLNT.Size = New System.Drawing.Size(42, 13)
        Me.LLNT.TabIndex = 262
        Me.LLNT.Text = "Head:"
        Me.LLNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LMNT
        '
        Me.LMNT.AutoEllipsis = True
        Me.LMNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LMNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMNT.Location = New System.Drawing.Point(312, 252)
        Me.LMNT.Name = "LMNT"
        Me.LMNT.Size = New System.Drawing.Size(42, 13)
        Me.LMNT.TabIndex = 263
        Me.LMNT.Text = "Row:"
        Me.LMNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LNNT
        '
        Me.LNNT.AutoEllipsis = True
        Me.LNNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LNNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LNNT.Location = New System.Drawing.Point(372, 252)
        Me.LNNT.Name = "LNNT"
        Me.LNNT.Size = New System.Drawing.Size(42, 13)
        Me.LNNT.TabIndex = 264
        Me.LNNT.Text = "Row:"
        Me.LNNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LONT
        '
        Me.LONT.AutoEllipsis = True
        Me.LONT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LONT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LONT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LONT.Location = New System.Drawing.Point(414, 252)
        Me.LONT.Name = "LONT"
        Me.LONT.Size = New System.Drawing.Size(42, 13)
        Me.LONT.TabIndex = 265
        Me.LONT.Text = "Head:"
        Me.LONT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LPNT
        '
        Me.LPNT.AutoEllipsis = True
        Me.LPNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LPNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LPNT.Location = New System.Drawing.Point(456, 252)
        Me.LPNT.Name = "LPNT"
        Me.LPNT.Size = New System.Drawing.Size(42, 13)
        Me.LPNT.TabIndex = 266
        Me.LPNT.Text = "Row:"
        Me.LPNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LRNT
        '
        Me.LRNT.AutoEllipsis = True
        Me.LRNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LRNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LRNT.Location = New System.Drawing.Point(66, 288)
        Me.LRNT.Name = "LRNT"
        Me.LRNT.Size = New System.Drawing.Size(120, 13)
        Me.LRNT.TabIndex = 269
        Me.LRNT.Text = "Virtual Row Text:"
        Me.LRNT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LQNT
        '
        Me.LQNT.AutoEllipsis = True
        Me.LQNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LQNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LQNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LQNT.Location = New System.Drawing.Point(516, 252)
        Me.LQNT.Name = "LQNT"
        Me.LQNT.Size = New System.Drawing.Size(42, 13)
        Me.LQNT.TabIndex = 289
        Me.LQNT.Text = "Head:"
        Me.LQNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LHNT
        '
        Me.LHNT.AutoEllipsis = True
        Me.LHNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LHNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LHNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LHNT.Location = New System.Drawing.Point(504, 60)
        Me.LHNT.Name = "LHNT"
        Me.LHNT.Size = New System.Drawing.Size(66, 13)
        Me.LHNT.TabIndex = 288
        Me.LHNT.Text = "Font Style:"
        Me.LHNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TIHFS
        '
        Me.TIHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TIHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TIHFS.Enabled = False
        Me.TIHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TIHFS.Location = New System.Drawing.Point(522, 228)
        Me.TIHFS.MaxLength = 2
        Me.TIHFS.Name = "TIHFS"
        Me.TIHFS.Size = New System.Drawing.Size(30, 13)
        Me.TIHFS.TabIndex = 72
        Me.TIHFS.Text = "1"
        Me.TIHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'THHFS
        '
        Me.THHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.THHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.THHFS.Enabled = False
        Me.THHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.THHFS.Location = New System.Drawing.Point(522, 210)
        Me.THHFS.MaxLength = 2
        Me.THHFS.Name = "THHFS"
        Me.THHFS.Size = New System.Drawing.Size(30, 13)
        Me.THHFS.TabIndex = 63
        Me.THHFS.Text = "1"
        Me.THHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TGHFS
        '
        Me.TGHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TGHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TGHFS.Enabled = False
        Me.TGHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TGHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TGHFS.Location = New System.Drawing.Point(522, 192)
        Me.TGHFS.MaxLength = 2
        Me.TGHFS.Name = "TGHFS"
        Me.TGHFS.Size = New System.Drawing.Size(30, 13)
        Me.TGHFS.TabIndex = 55
        Me.TGHFS.Text = "1"
        Me.TGHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TFHFS
        '
        Me.TFHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TFHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TFHFS.Enabled = False
        Me.TFHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TFHFS.Location = New System.Drawing.Point(522, 174)
        Me.TFHFS.MaxLength = 2
        Me.TFHFS.Name = "TFHFS"
        Me.TFHFS.Size = New System.Drawing.Size(30, 13)
        Me.TFHFS.TabIndex = 47
        Me.TFHFS.Text = "1"
        Me.TFHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TEHFS
        '
        Me.TEHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TEHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEHFS.Enabled = False
        Me.TEHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TEHFS.Location = New System.Drawing.Point(522, 156)
        Me.TEHFS.MaxLength = 2
        Me.TEHFS.Name = "TEHFS"
        Me.TEHFS.Size = New System.Drawing.Size(30, 13)
        Me.TEHFS.TabIndex = 39
        Me.TEHFS.Text = "1"
        Me.TEHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TDHFS
        '
        Me.TDHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TDHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDHFS.Enabled = False
        Me.TDHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TDHFS.Location = New System.Drawing.Point(522, 138)
        Me.TDHFS.MaxLength = 2
        Me.TDHFS.Name = "TDHFS"
        Me.TDHFS.Size = New System.Drawing.Size(30, 13)
        Me.TDHFS.TabIndex = 31
        Me.TDHFS.Text = "1"
        Me.TDHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TCHFS
        '
        Me.TCHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TCHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TCHFS.Enabled = False
        Me.TCHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TCHFS.Location = New System.Drawing.Point(522, 120)
        Me.TCHFS.MaxLength = 2
        Me.TCHFS.Name = "TCHFS"
        Me.TCHFS.Size = New System.Drawing.Size(30, 13)
        Me.TCHFS.TabIndex = 23
        Me.TCHFS.Text = "1"
        Me.TCHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TBHFS
        '
        Me.TBHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TBHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TBHFS.Enabled = False
        Me.TBHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TBHFS.Location = New System.Drawing.Point(522, 102)
        Me.TBHFS.MaxLength = 2
        Me.TBHFS.Name = "TBHFS"
        Me.TBHFS.Size = New System.Drawing.Size(30, 13)
        Me.TBHFS.TabIndex = 15
        Me.TBHFS.Text = "1"
        Me.TBHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TAHFS
        '
        Me.TAHFS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAHFS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAHFS.Enabled = False
        Me.TAHFS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAHFS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAHFS.Location = New System.Drawing.Point(522, 84)
        Me.TAHFS.MaxLength = 2
        Me.TAHFS.Name = "TAHFS"
        Me.TAHFS.Size = New System.Drawing.Size(30, 13)
        Me.TAHFS.TabIndex = 7
        Me.TAHFS.Text = "1"
        Me.TAHFS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TARS
        '
        Me.TARS.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TARS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TARS.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TARS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TARS.Location = New System.Drawing.Point(450, 312)
        Me.TARS.MaxLength = 2
        Me.TARS.Name = "TARS"
        Me.TARS.Size = New System.Drawing.Size(30, 13)
        Me.TARS.TabIndex = 76
        Me.TARS.Text = "0"
        Me.TARS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TARR
        '
        Me.TARR.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TARR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TARR.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TARR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TARR.Location = New System.Drawing.Point(378, 312)
        Me.TARR.MaxLength = 1
        Me.TARR.Name = "TARR"
        Me.TARR.Size = New System.Drawing.Size(30, 13)
        Me.TARR.TabIndex = 75
        Me.TARR.Text = "1"
        Me.TARR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LSNT
        '
        Me.LSNT.AutoEllipsis = True
        Me.LSNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LSNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LSNT.Location = New System.Drawing.Point(366, 288)
        Me.LSNT.Name = "LSNT"
        Me.LSNT.Size = New System.Drawing.Size(58, 13)
        Me.LSNT.TabIndex = 292
        Me.LSNT.Text = "Alignment:"
        Me.LSNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LTNT
        '
        Me.LTNT.AutoEllipsis = True
        Me.LTNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LTNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LTNT.Location = New System.Drawing.Point(432, 288)
        Me.LTNT.Name = "LTNT"
        Me.LTNT.Size = New System.Drawing.Size(66, 13)
        Me.LTNT.TabIndex = 294
        Me.LTNT.Text = "Font Style:"
        Me.LTNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LKNT
        '
        Me.LKNT.AutoEllipsis = True
        Me.LKNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LKNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LKNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LKNT.Location = New System.Drawing.Point(228, 252)
        Me.LKNT.Name = "LKNT"
        Me.LKNT.Size = New System.Drawing.Size(42, 13)
        Me.LKNT.TabIndex = 295
        Me.LKNT.Text = "Head:"
        Me.LKNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LJNT
        '
        Me.LJNT.AutoEllipsis = True
        Me.LJNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LJNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LJNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LJNT.Location = New System.Drawing.Point(174, 252)
        Me.LJNT.Name = "LJNT"
        Me.LJNT.Size = New System.Drawing.Size(48, 13)
        Me.LJNT.TabIndex = 296
        Me.LJNT.Text = "Head:"
        Me.LJNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LINT
        '
        Me.LINT.AutoEllipsis = True
        Me.LINT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LINT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LINT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LINT.Location = New System.Drawing.Point(72, 252)
        Me.LINT.Name = "LINT"
        Me.LINT.Size = New System.Drawing.Size(90, 13)
        Me.LINT.TabIndex = 297
        Me.LINT.Text = "Head:"
        Me.LINT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUNT
        '
        Me.LUNT.AutoEllipsis = True
        Me.LUNT.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LUNT.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUNT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LUNT.Location = New System.Drawing.Point(498, 288)
        Me.LUNT.Name = "LUNT"
        Me.LUNT.Size = New System.Drawing.Size(78, 13)
        Me.LUNT.TabIndex = 299
        Me.LUNT.Text = "Grid Width:"
        Me.LUNT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TAGW
        '
        Me.TAGW.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TAGW.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TAGW.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TAGW.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TAGW.Location = New System.Drawing.Point(522, 312)
        Me.TAGW.MaxLength = 1
        Me.TAGW.Name = "TAGW"
        Me.TAGW.Size = New System.Drawing.Size(30, 13)
        Me.TAGW.TabIndex = 77
        Me.TAGW.Text = "1"
        Me.TAGW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TMBF
        '
        Me.TMBF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TMBF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TMBF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMBF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TMBF.Location = New System.Drawing.Point(234, 372)
        Me.TMBF.MaxLength = 2
        Me.TMBF.Name = "TMBF"
        Me.TMBF.Size = New System.Drawing.Size(114, 13)
        Me.TMBF.TabIndex = 79
        Me.TMBF.Text = "0"
        Me.TMBF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TMAF
        '
        Me.TMAF.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TMAF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TMAF.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMAF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TMAF.Location = New System.Drawing.Point(174, 372)
        Me.TMAF.MaxLength = 2
        Me.TMAF.Name = "TMAF"
        Me.TMAF.Size = New System.Drawing.Size(48, 13)
        Me.TMAF.TabIndex = 78
        Me.TMAF.Text = "0"
        Me.TMAF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LMAA
        '
        Me.LMAA.AutoEllipsis = True
        Me.LMAA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LMAA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMAA.Location = New System.Drawing.Point(66, 372)
        Me.LMAA.Name = "LMAA"
        Me.LMAA.Size = New System.Drawing.Size(96, 13)
        Me.LMAA.TabIndex = 304
        Me.LMAA.Text = "Miranda Theme:"
        Me.LMAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LMBA
        '
        Me.LMBA.AutoEllipsis = True
        Me.LMBA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LMBA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMBA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMBA.Location = New System.Drawing.Point(168, 348)
        Me.LMBA.Name = "LMBA"
        Me.LMBA.Size = New System.Drawing.Size(186, 13)
        Me.LMBA.TabIndex = 305
        Me.LMBA.Text = "Mark row index from/to."
        Me.LMBA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbLine02A
        '
        Me.pbLine02A.BackColor = System.Drawing.Color.Silver
        Me.pbLine02A.Location = New System.Drawing.Point(30, 339)
        Me.pbLine02A.Name = "pbLine02A"
        Me.pbLine02A.Size = New System.Drawing.Size(552, 1)
        Me.pbLine02A.TabIndex = 306
        Me.pbLine02A.TabStop = False
        '
        'pbLine01A
        '
        Me.pbLine01A.BackColor = System.Drawing.Color.Silver
        Me.pbLine01A.Location = New System.Drawing.Point(30, 275)
        Me.pbLine01A.Name = "pbLine01A"
        Me.pbLine01A.Size = New System.Drawing.Size(552, 1)
        Me.pbLine01A.TabIndex = 307
        Me.pbLine01A.TabStop = False
        '
        'YESMSG
        '
        Me.YESMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YESMSG.AutoEllipsis = True
        Me.YESMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.YESMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YESMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.YESMSG.Location = New System.Drawing.Point(420, 363)
        Me.YESMSG.Name = "YESMSG"
        Me.YESMSG.Size = New System.Drawing.Size(72, 30)
        Me.YESMSG.TabIndex = 309
        Me.YESMSG.Text = "Ok"
        Me.YESMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CANMSG
        '
        Me.CANMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CANMSG.AutoEllipsis = True
        Me.CANMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.CANMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CANMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CANMSG.Location = New System.Drawing.Point(492, 363)
        Me.CANMSG.Name = "CANMSG"
        Me.CANMSG.Size = New System.Drawing.Size(72, 30)
        Me.CANMSG.TabIndex = 308
        Me.CANMSG.Text = "Close"
        Me.CANMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LMRM
        '
        Me.LMRM.AutoEllipsis = True
        Me.LMRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LMRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LMRM.Location = New System.Drawing.Point(306, 288)
        Me.LMRM.Name = "LMRM"
        Me.LMRM.Size = New System.Drawing.Size(58, 13)
        Me.LMRM.TabIndex = 311
        Me.LMRM.Text = "Margin:"
        Me.LMRM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TMRM
        '
        Me.TMRM.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.TMRM.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TMRM.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMRM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.TMRM.Location = New System.Drawing.Point(318, 312)
        Me.TMRM.MaxLength = 2
        Me.TMRM.Name = "TMRM"
        Me.TMRM.Size = New System.Drawing.Size(30, 13)
        Me.TMRM.TabIndex = 74
        Me.TMRM.Text = "1"
        Me.TMRM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Heads
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(610, 417)
        Me.Controls.Add(Me.LMRM)
        Me.Controls.Add(Me.TMRM)
        Me.Controls.Add(Me.YESMSG)
        Me.Controls.Add(Me.CANMSG)
        Me.Controls.Add(Me.pbLine01A)
        Me.Controls.Add(Me.pbLine02A)
        Me.Controls.Add(Me.LMBA)
        Me.Controls.Add(Me.LMAA)
        Me.Controls.Add(Me.TMBF)
        Me.Controls.Add(Me.TMAF)
        Me.Controls.Add(Me.LUNT)
        Me.Controls.Add(Me.TAGW)
        Me.Controls.Add(Me.LSNT)
        Me.Controls.Add(Me.LINT)
        Me.Controls.Add(Me.LJNT)
        Me.Controls.Add(Me.LKNT)
        Me.Controls.Add(Me.LTNT)
        Me.Controls.Add(Me.TARR)
        Me.Controls.Add(Me.TARS)
        Me.Controls.Add(Me.LQNT)
        Me.Controls.Add(Me.LHNT)
        Me.Controls.Add(Me.TIHFS)
        Me.Controls.Add(Me.THHFS)
        Me.Controls.Add(Me.TGHFS)
        Me.Controls.Add(Me.TFHFS)
        Me.Controls.Add(Me.TEHFS)
        Me.Controls.Add(Me.TDHFS)
        Me.Controls.Add(Me.TCHFS)
        Me.Controls.Add(Me.TBHFS)
        Me.Controls.Add(Me.TAHFS)
        Me.Controls.Add(Me.LRNT)
        Me.Controls.Add(Me.LPNT)
        Me.Controls.Add(Me.LONT)
        Me.Controls.Add(Me.LNNT)
        Me.Controls.Add(Me.LMNT)
        Me.Controls.Add(Me.LLNT)
        Me.Controls.Add(Me.LGNT)
        Me.Controls.Add(Me.TIRFF)
        Me.Controls.Add(Me.THRFF)
        Me.Controls.Add(Me.TGRFF)
        Me.Controls.Add(Me.TFRFF)
        Me.Controls.Add(Me.TERFF)
        Me.Controls.Add(Me.TDRFF)
        Me.Controls.Add(Me.TCRFF)
        Me.Controls.Add(Me.TBRFF)
        Me.Controls.Add(Me.TARFF)
        Me.Controls.Add(Me.TIHFF)
        Me.Controls.Add(Me.THHFF)
        Me.Controls.Add(Me.TGHFF)
        Me.Controls.Add(Me.TFHFF)
        Me.Controls.Add(Me.TEHFF)
        Me.Controls.Add(Me.TDHFF)
        Me.Controls.Add(Me.TCHFF)
        Me.Controls.Add(Me.TBHFF)
        Me.Controls.Add(Me.TAHFF)
        Me.Controls.Add(Me.LFNT)
        Me.Controls.Add(Me.TIRM)
        Me.Controls.Add(Me.THRM)
        Me.Controls.Add(Me.TGRM)
        Me.Controls.Add(Me.TFRM)
        Me.Controls.Add(Me.TERM)
        Me.Controls.Add(Me.TDRM)
        Me.Controls.Add(Me.TCRM)
        Me.Controls.Add(Me.TBRM)
        Me.Controls.Add(Me.TARM)
        Me.Controls.Add(Me.LDNT)
        Me.Controls.Add(Me.TIHA)
        Me.Controls.Add(Me.THHA)
        Me.Controls.Add(Me.TGHA)
        Me.Controls.Add(Me.TFHA)
        Me.Controls.Add(Me.TEHA)
        Me.Controls.Add(Me.TDHA)
        Me.Controls.Add(Me.TCHA)
        Me.Controls.Add(Me.TBHA)
        Me.Controls.Add(Me.TAHA)
        Me.Controls.Add(Me.TIRA)
        Me.Controls.Add(Me.THRA)
        Me.Controls.Add(Me.TGRA)
        Me.Controls.Add(Me.TFRA)
        Me.Controls.Add(Me.TERA)
        Me.Controls.Add(Me.TDRA)
        Me.Controls.Add(Me.TCRA)
        Me.Controls.Add(Me.TBRA)
        Me.Controls.Add(Me.TARA)
        Me.Controls.Add(Me.PIHS)
        Me.Controls.Add(Me.PHHS)
        Me.Controls.Add(Me.PGHS)
        Me.Controls.Add(Me.PFHS)
        Me.Controls.Add(Me.PEHS)
        Me.Controls.Add(Me.PDHS)
        Me.Controls.Add(Me.PCHS)
        Me.Controls.Add(Me.PBHS)
        Me.Controls.Add(Me.PAHS)
        Me.Controls.Add(Me.LIH)
        Me.Controls.Add(Me.LHH)
        Me.Controls.Add(Me.LGH)
        Me.Controls.Add(Me.LFH)
        Me.Controls.Add(Me.LEH)
        Me.Controls.Add(Me.LDH)
        Me.Controls.Add(Me.LCH)
        Me.Controls.Add(Me.LBH)
        Me.Controls.Add(Me.LAH)
        Me.Controls.Add(Me.LCNT)
        Me.Controls.Add(Me.LBNT)
        Me.Controls.Add(Me.LANT)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.XI_BX)
        Me.Controls.Add(Me.XI_AX)
        Me.Controls.Add(Me.TXHR)
        Me.Controls.Add(Me.TIHT)
        Me.Controls.Add(Me.THHT)
        Me.Controls.Add(Me.TGHT)
        Me.Controls.Add(Me.TFHT)
        Me.Controls.Add(Me.TEHT)
        Me.Controls.Add(Me.TDHT)
        Me.Controls.Add(Me.TCHT)
        Me.Controls.Add(Me.TBHT)
        Me.Controls.Add(Me.TAHT)
        Me.Controls.Add(Me.TIHF)
        Me.Controls.Add(Me.TIHW)
        Me.Controls.Add(Me.THHF)
        Me.Controls.Add(Me.THHW)
        Me.Controls.Add(Me.TGHF)
        Me.Controls.Add(Me.TGHW)
        Me.Controls.Add(Me.TFHF)
        Me.Controls.Add(Me.TFHW)
        Me.Controls.Add(Me.TEHF)
        Me.Controls.Add(Me.TEHW)
        Me.Controls.Add(Me.TDHF)
        Me.Controls.Add(Me.TDHW)
        Me.Controls.Add(Me.TCHF)
        Me.Controls.Add(Me.TCHW)
        Me.Controls.Add(Me.TBHF)
        Me.Controls.Add(Me.TBHW)
        Me.Controls.Add(Me.TAHF)
        Me.Controls.Add(Me.TAHW)
        Me.Controls.Add(Me.pbBralerio)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Heads"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DrareLor Heads..."
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PAHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PCHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PFHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PEHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PDHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PIHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PHHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PGHS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLine02A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLine01A, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
