<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.pbBralerio = New System.Windows.Forms.PictureBox()
        Me.pbClose = New System.Windows.Forms.PictureBox()
        Me.XI_BX = New System.Windows.Forms.PictureBox()
        Me.XI_AX = New System.Windows.Forms.PictureBox()
        Me.pbIcon = New System.Windows.Forms.PictureBox()
        Me.LEI = New System.Windows.Forms.Label()
        Me.LDA = New System.Windows.Forms.Label()
        Me.LDI = New System.Windows.Forms.Label()
        Me.LCA = New System.Windows.Forms.Label()
        Me.LCI = New System.Windows.Forms.Label()
        Me.LBI = New System.Windows.Forms.Label()
        Me.LBA = New System.Windows.Forms.Label()
        Me.peLic = New System.Windows.Forms.Panel()
        Me.Xb = New System.Windows.Forms.TextBox()
        Me.Xc = New System.Windows.Forms.TextBox()
        Me.Xa = New System.Windows.Forms.TextBox()
        Me.Xd = New System.Windows.Forms.TextBox()
        Me.lblReg = New System.Windows.Forms.Label()
        Me.lblPaste = New System.Windows.Forms.Label()
        Me.LBX = New System.Windows.Forms.Label()
        Me.LAX = New System.Windows.Forms.Label()
        Me.LCX = New System.Windows.Forms.Label()
        Me.LEX = New System.Windows.Forms.Label()
        Me.LDX = New System.Windows.Forms.Label()
        Me.LAI = New System.Windows.Forms.Label()
        Me.LAA = New System.Windows.Forms.Label()
        Me.LFX = New System.Windows.Forms.Label()
        Me.lblPurchase = New System.Windows.Forms.Label()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.lblMail = New System.Windows.Forms.Label()
        Me.LEA = New System.Windows.Forms.Label()
        Me.LFA = New System.Windows.Forms.Label()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.peLic.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbBralerio
        '
        Me.pbBralerio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbBralerio.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbBralerio.Location = New System.Drawing.Point(3, 32)
        Me.pbBralerio.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbBralerio.Name = "pbBralerio"
        Me.pbBralerio.Size = New System.Drawing.Size(560, 441)
        Me.pbBralerio.TabIndex = 190
        Me.pbBralerio.TabStop = False
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbClose.Location = New System.Drawing.Point(533, 6)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(24, 18)
        Me.pbClose.TabIndex = 187
        Me.pbClose.TabStop = False
        '
        'XI_BX
        '
        Me.XI_BX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XI_BX.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.XI_BX.Location = New System.Drawing.Point(419, 0)
        Me.XI_BX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_BX.Name = "XI_BX"
        Me.XI_BX.Size = New System.Drawing.Size(148, 30)
        Me.XI_BX.TabIndex = 188
        Me.XI_BX.TabStop = False
        '
        'XI_AX
        '
        Me.XI_AX.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.XI_AX.Dock = System.Windows.Forms.DockStyle.Top
        Me.XI_AX.Location = New System.Drawing.Point(0, 0)
        Me.XI_AX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_AX.Name = "XI_AX"
        Me.XI_AX.Size = New System.Drawing.Size(566, 30)
        Me.XI_AX.TabIndex = 189
        Me.XI_AX.TabStop = False
        '
        'pbIcon
        '
        Me.pbIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbIcon.Location = New System.Drawing.Point(42, 60)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(48, 48)
        Me.pbIcon.TabIndex = 191
        Me.pbIcon.TabStop = False
        '
        'LEI
        '
        Me.LEI.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LEI.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LEI.Location = New System.Drawing.Point(43, 328)
        Me.LEI.Name = "LEI"
        Me.LEI.Size = New System.Drawing.Size(228, 19)
        Me.LEI.TabIndex = 199
        Me.LEI.Text = "Please type your Development License Key:"
        '
        'LDA
        '
        Me.LDA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.LDA.Location = New System.Drawing.Point(42, 294)
        Me.LDA.Name = "LDA"
        Me.LDA.Size = New System.Drawing.Size(168, 24)
        Me.LDA.TabIndex = 198
        Me.LDA.Text = "License Key:"
        Me.LDA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LDI
        '
        Me.LDI.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDI.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LDI.Location = New System.Drawing.Point(42, 246)
        Me.LDI.Name = "LDI"
        Me.LDI.Size = New System.Drawing.Size(258, 42)
        Me.LDI.TabIndex = 197
        Me.LDI.Text = "If you don't have a key, then after the evaluation period, all the XIListView wil" & _
            "l expires in your applications..."
        '
        'LCA
        '
        Me.LCA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.LCA.Location = New System.Drawing.Point(42, 216)
        Me.LCA.Name = "LCA"
        Me.LCA.Size = New System.Drawing.Size(168, 24)
        Me.LCA.TabIndex = 196
        Me.LCA.Text = "Information:"
        Me.LCA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCI
        '
        Me.LCI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCI.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCI.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCI.Location = New System.Drawing.Point(319, 306)
        Me.LCI.Name = "LCI"
        Me.LCI.Size = New System.Drawing.Size(210, 84)
        Me.LCI.TabIndex = 195
        Me.LCI.Text = resources.GetString("LCI.Text")
        '
        'LBI
        '
        Me.LBI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBI.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBI.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LBI.Location = New System.Drawing.Point(319, 228)
        Me.LBI.Name = "LBI"
        Me.LBI.Size = New System.Drawing.Size(210, 72)
        Me.LBI.TabIndex = 194
        Me.LBI.Text = resources.GetString("LBI.Text")
        '
        'LBA
        '
        Me.LBA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.LBA.Location = New System.Drawing.Point(319, 198)
        Me.LBA.Name = "LBA"
        Me.LBA.Size = New System.Drawing.Size(168, 24)
        Me.LBA.TabIndex = 193
        Me.LBA.Text = "Please Read:"
        Me.LBA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'peLic
        '
        Me.peLic.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.peLic.Controls.Add(Me.Xb)
        Me.peLic.Controls.Add(Me.Xc)
        Me.peLic.Controls.Add(Me.Xa)
        Me.peLic.Controls.Add(Me.Xd)
        Me.peLic.Location = New System.Drawing.Point(44, 348)
        Me.peLic.Name = "peLic"
        Me.peLic.Size = New System.Drawing.Size(252, 24)
        Me.peLic.TabIndex = 192
        '
        'Xb
        '
        Me.Xb.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Xb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xb.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Xb.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Xb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Xb.Location = New System.Drawing.Point(60, 6)
        Me.Xb.MaxLength = 4
        Me.Xb.Name = "Xb"
        Me.Xb.Size = New System.Drawing.Size(48, 13)
        Me.Xb.TabIndex = 59
        Me.Xb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Xc
        '
        Me.Xc.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Xc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Xc.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Xc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Xc.Location = New System.Drawing.Point(120, 6)
        Me.Xc.MaxLength = 4
        Me.Xc.Name = "Xc"
        Me.Xc.Size = New System.Drawing.Size(48, 13)
        Me.Xc.TabIndex = 60
        Me.Xc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Xa
        '
        Me.Xa.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Xa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xa.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Xa.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Xa.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Xa.Location = New System.Drawing.Point(12, 6)
        Me.Xa.MaxLength = 3
        Me.Xa.Name = "Xa"
        Me.Xa.Size = New System.Drawing.Size(36, 13)
        Me.Xa.TabIndex = 58
        Me.Xa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Xd
        '
        Me.Xd.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.Xd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xd.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Xd.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Xd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Xd.Location = New System.Drawing.Point(180, 6)
        Me.Xd.MaxLength = 4
        Me.Xd.Name = "Xd"
        Me.Xd.Size = New System.Drawing.Size(48, 13)
        Me.Xd.TabIndex = 61
        Me.Xd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblReg
        '
        Me.lblReg.AutoEllipsis = True
        Me.lblReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.lblReg.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReg.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblReg.Location = New System.Drawing.Point(204, 384)
        Me.lblReg.Name = "lblReg"
        Me.lblReg.Size = New System.Drawing.Size(72, 30)
        Me.lblReg.TabIndex = 200
        Me.lblReg.Text = "Register"
        Me.lblReg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPaste
        '
        Me.lblPaste.AutoEllipsis = True
        Me.lblPaste.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.lblPaste.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaste.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPaste.Location = New System.Drawing.Point(126, 384)
        Me.lblPaste.Name = "lblPaste"
        Me.lblPaste.Size = New System.Drawing.Size(72, 30)
        Me.lblPaste.TabIndex = 201
        Me.lblPaste.Text = "Paste"
        Me.lblPaste.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LBX
        '
        Me.LBX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LBX.Location = New System.Drawing.Point(42, 114)
        Me.LBX.Name = "LBX"
        Me.LBX.Size = New System.Drawing.Size(258, 16)
        Me.LBX.TabIndex = 204
        Me.LBX.Text = "..."
        '
        'LAX
        '
        Me.LAX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LAX.Location = New System.Drawing.Point(96, 72)
        Me.LAX.Name = "LAX"
        Me.LAX.Size = New System.Drawing.Size(211, 24)
        Me.LAX.TabIndex = 203
        Me.LAX.Text = "..."
        Me.LAX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCX
        '
        Me.LCX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LCX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LCX.Location = New System.Drawing.Point(24, 436)
        Me.LCX.Name = "LCX"
        Me.LCX.Size = New System.Drawing.Size(511, 18)
        Me.LCX.TabIndex = 205
        Me.LCX.Text = "..."
        Me.LCX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LEX
        '
        Me.LEX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LEX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LEX.Location = New System.Drawing.Point(42, 150)
        Me.LEX.Name = "LEX"
        Me.LEX.Size = New System.Drawing.Size(258, 16)
        Me.LEX.TabIndex = 207
        Me.LEX.Text = "..."
        '
        'LDX
        '
        Me.LDX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LDX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LDX.Location = New System.Drawing.Point(42, 132)
        Me.LDX.Name = "LDX"
        Me.LDX.Size = New System.Drawing.Size(258, 16)
        Me.LDX.TabIndex = 206
        Me.LDX.Text = "..."
        '
        'LAI
        '
        Me.LAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAI.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAI.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LAI.Location = New System.Drawing.Point(319, 102)
        Me.LAI.Name = "LAI"
        Me.LAI.Size = New System.Drawing.Size(210, 90)
        Me.LAI.TabIndex = 208
        Me.LAI.Text = resources.GetString("LAI.Text")
        '
        'LAA
        '
        Me.LAA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.LAA.Location = New System.Drawing.Point(319, 72)
        Me.LAA.Name = "LAA"
        Me.LAA.Size = New System.Drawing.Size(168, 24)
        Me.LAA.TabIndex = 209
        Me.LAA.Text = "About:"
        Me.LAA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFX
        '
        Me.LFX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LFX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LFX.Location = New System.Drawing.Point(42, 174)
        Me.LFX.Name = "LFX"
        Me.LFX.Size = New System.Drawing.Size(258, 42)
        Me.LFX.TabIndex = 210
        '
        'lblPurchase
        '
        Me.lblPurchase.AutoEllipsis = True
        Me.lblPurchase.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.lblPurchase.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchase.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblPurchase.Location = New System.Drawing.Point(48, 384)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(72, 30)
        Me.lblPurchase.TabIndex = 211
        Me.lblPurchase.Text = "Purchase"
        Me.lblPurchase.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHome
        '
        Me.lblHome.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHome.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHome.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.lblHome.Location = New System.Drawing.Point(367, 396)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(144, 16)
        Me.lblHome.TabIndex = 212
        Me.lblHome.Text = "http://www.vendor.example/"
        Me.lblHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMail
        '
        Me.lblMail.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMail.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.lblMail.Location = New System.Drawing.Point(366, 420)
        Me.lblMail.Name = "lblMail"
        Me.lblMail.Size = New System.Drawing.Size(162, 16)
        Me.lblMail.TabIndex = 213
        Me.lblMail.Text = "support@vendor.example"
        Me.lblMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LEA
        '
        Me.LEA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LEA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LEA.Location = New System.Drawing.Point(319, 396)
        Me.LEA.Name = "LEA"
        Me.LEA.Size = New System.Drawing.Size(42, 16)
        Me.LEA.TabIndex = 214
        Me.LEA.Text = "Home:"
        Me.LEA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LFA
        '
        Me.LFA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFA.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LFA.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.LFA.Location = New System.Drawing.Point(318, 420)
        Me.LFA.Name = "LFA"
        Me.LFA.Size = New System.Drawing.Size(42, 16)
        Me.LFA.TabIndex = 215
        Me.LFA.Text = "E-mail:"
        Me.LFA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(566, 476)
        Me.Controls.Add(Me.lblReg)
        Me.Controls.Add(Me.lblPaste)
        Me.Controls.Add(Me.lblPurchase)
        Me.Controls.Add(Me.LFA)
        Me.Controls.Add(Me.LEA)
        Me.Controls.Add(Me.lblMail)
        Me.Controls.Add(Me.lblHome)
        Me.Controls.Add(Me.LFX)
        Me.Controls.Add(Me.LAA)
        Me.Controls.Add(Me.LAI)
        Me.Controls.Add(Me.LBX)
        Me.Controls.Add(Me.LAX)
        Me.Controls.Add(Me.LCX)
        Me.Controls.Add(Me.LEX)
        Me.Controls.Add(Me.LDX)
        Me.Controls.Add(Me.LEI)
        Me.Controls.Add(Me.LDA)
        Me.Controls.Add(Me.LDI)
        Me.Controls.Add(Me.LCA)
        Me.Controls.Add(Me.LCI)
        Me.Controls.Add(Me.LBI)
        Me.Controls.Add(Me.LBA)
        Me.Controls.Add(Me.peLic)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.XI_BX)
        Me.Controls.Add(Me.XI_AX)
        Me.Controls.Add(Me.pbBralerio)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BrateNor..."
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.peLic.ResumeLayout(False)
        Me.peLic.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbBralerio As System.Windows.Forms.PictureBox
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents XI_BX As System.Windows.Forms.PictureBox
    Friend WithEvents XI_AX As System.Windows.Forms.PictureBox
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents LEI As System.Windows.Forms.Label
    Friend WithEvents LDA As System.Windows.Forms.Label
    Friend WithEvents LDI As System.Windows.Forms.Label
    Friend WithEvents LCA As System.Windows.Forms.Label
    Friend WithEvents LCI As System.Windows.Forms.Label
    Friend WithEvents LBI As System.Windows.Forms.Label
    Friend WithEvents LBA As System.Windows.Forms.Label
    Friend WithEvents peLic As System.Windows.Forms.Panel
    Friend WithEvents Xb As System.Windows.Forms.TextBox
    Friend WithEvents Xc As System.Windows.Forms.TextBox
    Friend WithEvents Xa As System.Windows.Forms.TextBox
    Friend WithEvents Xd As System.Windows.Forms.TextBox
    Friend WithEvents lblReg As System.Windows.Forms.Label
    Friend WithEvents lblPaste As System.Windows.Forms.Label
    Friend WithEvents LBX As System.Windows.Forms.Label
    Friend WithEvents LAX As System.Windows.Forms.Label
    Friend WithEvents LCX As System.Windows.Forms.Label
    Friend WithEvents LEX As System.Windows.Forms.Label
    Friend WithEvents LDX As System.Windows.Forms.Label
    Friend WithEvents LAI As System.Windows.Forms.Label
    Friend WithEvents LAA As System.Windows.Forms.Label
    Friend WithEvents LFX As System.Windows.Forms.Label
    Friend WithEvents lblPurchase As System.Windows.Forms.Label
    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents lblMail As System.Windows.Forms.Label
    Friend WithEvents LEA As System.Windows.Forms.Label
    Friend WithEvents LFA As System.Windows.Forms.Label
End Class
