Partial Class DrareLor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BralerioControl = New System.Windows.Forms.Panel()
        Me.BralerioPage = New System.Windows.Forms.Panel()
        Me.BralerioConPaeD = New System.Windows.Forms.Label()
        Me.BralerioConPaeA = New System.Windows.Forms.Label()
        Me.BralerioConPaeC = New System.Windows.Forms.Label()
        Me.BralerioConPaeB = New System.Windows.Forms.Label()
        Me.BralerioConInoD = New System.Windows.Forms.Label()
        Me.BralerioConInoC = New System.Windows.Forms.Label()
        Me.BralerioConInoB = New System.Windows.Forms.Label()
        Me.BralerioConInoA = New System.Windows.Forms.Label()
        Me.BeldaNixMenu = New System.Windows.Forms.PictureBox()
        Me.BralerioEdit = New System.Windows.Forms.TextBox()
        Me.BralerioMultiLines = New System.Windows.Forms.Label()
        Me.BralerioForceFocus = New System.Windows.Forms.TextBox()
        Me.BralerioHeads = New System.Windows.Forms.PictureBox()
        Me.BralerioItems = New System.Windows.Forms.PictureBox()
        Me.TmFocus = New System.Windows.Forms.Timer(Me.components)
        Me.TmScroll = New System.Windows.Forms.Timer(Me.components)
        Me.TmSensitive = New System.Windows.Forms.Timer(Me.components)
        Me.BralerioTeck = New System.Windows.Forms.Panel()
        Me.TmOpacity = New System.Windows.Forms.Timer(Me.components)
        Me.TmMotion = New System.Windows.Forms.Timer(Me.components)
        Me.bnText = New System.Windows.Forms.Button()
        Me.BralerioControl.SuspendLayout()
        Me.BralerioPage.SuspendLayout()
        CType(Me.BeldaNixMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BralerioHeads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BralerioItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BralerioTeck.SuspendLayout()
        Me.SuspendLayout()
        '
        'BralerioControl
        '
        Me.BralerioControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioControl.Controls.Add(Me.BralerioPage)
        Me.BralerioControl.Controls.Add(Me.BralerioConInoD)
        Me.BralerioControl.Controls.Add(Me.BralerioConInoC)
        Me.BralerioControl.Controls.Add(Me.BralerioConInoB)
        Me.BralerioControl.Controls.Add(Me.BralerioConInoA)
        Me.BralerioControl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BralerioControl.Location = New System.Drawing.Point(0, 244)
        Me.BralerioControl.Name = "BralerioControl"
        Me.BralerioControl.Size = New System.Drawing.Size(444, 40)
        Me.BralerioControl.TabIndex = 13
        Me.BralerioControl.Visible = False
        '
        'BralerioPage
        '
        Me.BralerioPage.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioPage.Controls.Add(Me.BralerioConPaeD)
        Me.BralerioPage.Controls.Add(Me.BralerioConPaeA)
        Me.BralerioPage.Controls.Add(Me.BralerioConPaeC)
        Me.BralerioPage.Controls.Add(Me.BralerioConPaeB)
        Me.BralerioPage.Location = New System.Drawing.Point(180, 2)
        Me.BralerioPage.Name = "BralerioPage"
        Me.BralerioPage.Size = New System.Drawing.Size(96, 36)
        Me.BralerioPage.TabIndex = 76
        Me.BralerioPage.Visible = False
        '
        'BralerioConPaeD
        '
        Me.BralerioConPaeD.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConPaeD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConPaeD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.BralerioConPaeD.Location = New System.Drawing.Point(72, 12)
        Me.BralerioConPaeD.Name = "BralerioConPaeD"
        Me.BralerioConPaeD.Size = New System.Drawing.Size(24, 24)
        Me.BralerioConPaeD.TabIndex = 69
        Me.BralerioConPaeD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BralerioConPaeA
        '
        Me.BralerioConPaeA.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConPaeA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConPaeA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.BralerioConPaeA.Location = New System.Drawing.Point(0, 12)
        Me.BralerioConPaeA.Name = "BralerioConPaeA"
        Me.BralerioConPaeA.Size = New System.Drawing.Size(24, 24)
        Me.BralerioConPaeA.TabIndex = 71
        Me.BralerioConPaeA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BralerioConPaeC
        '
        Me.BralerioConPaeC.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConPaeC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConPaeC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.BralerioConPaeC.Location = New System.Drawing.Point(49, 5)
        Me.BralerioConPaeC.Name = "BralerioConPaeC"
        Me.BralerioConPaeC.Size = New System.Drawing.Size(24, 24)
        Me.BralerioConPaeC.TabIndex = 70
        Me.BralerioConPaeC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BralerioConPaeB
        '
        Me.BralerioConPaeB.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConPaeB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConPaeB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.BralerioConPaeB.Location = New System.Drawing.Point(23, 5)
        Me.BralerioConPaeB.Name = "BralerioConPaeB"
        Me.BralerioConPaeB.Size = New System.Drawing.Size(24, 24)
        Me.BralerioConPaeB.TabIndex = 68
        Me.BralerioConPaeB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BralerioConInoD
        '
        Me.BralerioConInoD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BralerioConInoD.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConInoD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConInoD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioConInoD.Location = New System.Drawing.Point(370, 14)
        Me.BralerioConInoD.Name = "BralerioConInoD"
        Me.BralerioConInoD.Size = New System.Drawing.Size(70, 19)
        Me.BralerioConInoD.TabIndex = 75
        Me.BralerioConInoD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BralerioConInoD.Visible = False
        '
        'BralerioConInoC
        '
        Me.BralerioConInoC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BralerioConInoC.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConInoC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConInoC.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioConInoC.Location = New System.Drawing.Point(312, 14)
        Me.BralerioConInoC.Name = "BralerioConInoC"
        Me.BralerioConInoC.Size = New System.Drawing.Size(60, 19)
        Me.BralerioConInoC.TabIndex = 74
        Me.BralerioConInoC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BralerioConInoC.Visible = False
        '
        'BralerioConInoB
        '
        Me.BralerioConInoB.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConInoB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConInoB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioConInoB.Location = New System.Drawing.Point(66, 14)
        Me.BralerioConInoB.Name = "BralerioConInoB"
        Me.BralerioConInoB.Size = New System.Drawing.Size(60, 19)
        Me.BralerioConInoB.TabIndex = 73
        Me.BralerioConInoB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BralerioConInoB.Visible = False
        '
        'BralerioConInoA
        '
        Me.BralerioConInoA.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioConInoA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BralerioConInoA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioConInoA.Location = New System.Drawing.Point(0, 14)
        Me.BralerioConInoA.Name = "BralerioConInoA"
        Me.BralerioConInoA.Size = New System.Drawing.Size(70, 19)
        Me.BralerioConInoA.TabIndex = 72
        Me.BralerioConInoA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.BralerioConInoA.Visible = False
        '
        'BeldaNixMenu
        '
        Me.BeldaNixMenu.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BeldaNixMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BeldaNixMenu.Location = New System.Drawing.Point(6, 30)
        Me.BeldaNixMenu.Name = "BeldaNixMenu"
        Me.BeldaNixMenu.Size = New System.Drawing.Size(60, 18)
        Me.BeldaNixMenu.TabIndex = 93
        Me.BeldaNixMenu.TabStop = False
        Me.BeldaNixMenu.Visible = False
        '
        'BralerioEdit
        '
        Me.BralerioEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioEdit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BralerioEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BralerioEdit.ForeColor = System.Drawing.Color.Black
        Me.BralerioEdit.Location = New System.Drawing.Point(6, 6)
        Me.BralerioEdit.Name = "BralerioEdit"
        Me.BralerioEdit.Size = New System.Drawing.Size(50, 13)
        Me.BralerioEdit.TabIndex = 88
        '
        'BralerioMultiLines
        '
        Me.BralerioMultiLines.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BralerioMultiLines.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BralerioMultiLines.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioMultiLines.Location = New System.Drawing.Point(6, 66)
        Me.BralerioMultiLines.Name = "BralerioMultiLines"
        Me.BralerioMultiLines.Size = New System.Drawing.Size(50, 13)
        Me.BralerioMultiLines.TabIndex = 90
        Me.BralerioMultiLines.Visible = False
        '
        'BralerioForceFocus
        '
        Me.BralerioForceFocus.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.BralerioForceFocus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BralerioForceFocus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BralerioForceFocus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BralerioForceFocus.Location = New System.Drawing.Point(6, 30)
        Me.BralerioForceFocus.Name = "BralerioForceFocus"
        Me.BralerioForceFocus.ReadOnly = True
        Me.BralerioForceFocus.Size = New System.Drawing.Size(50, 15)
        Me.BralerioForceFocus.TabIndex = 86
        '
        'BralerioHeads
        '
        Me.BralerioHeads.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioHeads.Dock = System.Windows.Forms.DockStyle.Top
        Me.BralerioHeads.Location = New System.Drawing.Point(0, 0)
        Me.BralerioHeads.Name = "BralerioHeads"
        Me.BralerioHeads.Size = New System.Drawing.Size(444, 24)
        Me.BralerioHeads.TabIndex = 89
        Me.BralerioHeads.TabStop = False
        Me.BralerioHeads.Visible = False
        '
        'BralerioItems
        '
        Me.BralerioItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BralerioItems.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioItems.Location = New System.Drawing.Point(0, 24)
        Me.BralerioItems.Name = "BralerioItems"
        Me.BralerioItems.Size = New System.Drawing.Size(444, 196)
        Me.BralerioItems.TabIndex = 87
        Me.BralerioItems.TabStop = False
        Me.BralerioItems.Visible = False
        '
        'BralerioTeck
        '
        Me.BralerioTeck.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BralerioTeck.Controls.Add(Me.BralerioEdit)
        Me.BralerioTeck.Location = New System.Drawing.Point(6, 54)
        Me.BralerioTeck.Name = "BralerioTeck"
        Me.BralerioTeck.Size = New System.Drawing.Size(60, 30)
        Me.BralerioTeck.TabIndex = 95
        Me.BralerioTeck.Visible = False
        '
        'bnText
        '
        Me.bnText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnText.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.bnText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bnText.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.bnText.Location = New System.Drawing.Point(348, 36)
        Me.bnText.Name = "bnText"
        Me.bnText.Size = New System.Drawing.Size(84, 24)
        Me.bnText.TabIndex = 96
        Me.bnText.Text = "Pilot"
        Me.bnText.UseVisualStyleBackColor = False
        Me.bnText.Visible = False
        '
        'DrareLor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(135, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.Controls.Add(Me.bnText)
        Me.Controls.Add(Me.BralerioTeck)
        Me.Controls.Add(Me.BeldaNixMenu)
        Me.Controls.Add(Me.BralerioMultiLines)
        Me.Controls.Add(Me.BralerioForceFocus)
        Me.Controls.Add(Me.BralerioHeads)
        Me.Controls.Add(Me.BralerioItems)
        Me.Controls.Add(Me.BralerioControl)
        Me.Name = "DrareLor"
        Me.Size = New System.Drawing.Size(444, 284)
        Me.BralerioControl.ResumeLayout(False)
        Me.BralerioPage.ResumeLayout(False)
        CType(Me.BeldaNixMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BralerioHeads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BralerioItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BralerioTeck.ResumeLayout(False)
        Me.BralerioTeck.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TmScroll As System.Windows.Forms.Timer
    Private WithEvents BralerioEdit As System.Windows.Forms.TextBox
    Private WithEvents BralerioMultiLines As System.Windows.Forms.Label
    Private WithEvents BralerioForceFocus As System.Windows.Forms.TextBox
    Private WithEvents TmSensitive As System.Windows.Forms.Timer
    Private WithEvents BralerioTeck As System.Windows.Forms.Panel
    Private WithEvents TmOpacity As System.Windows.Forms.Timer
    Private WithEvents BralerioPage As System.Windows.Forms.Panel
    Private WithEvents TmMotion As System.Windows.Forms.Timer
    Private WithEvents BeldaNixMenu As System.Windows.Forms.PictureBox
    Private WithEvents BralerioConPaeA As System.Windows.Forms.Label
    Private WithEvents BralerioConPaeB As System.Windows.Forms.Label
    Private WithEvents BralerioConPaeC As System.Windows.Forms.Label
    Private WithEvents BralerioConPaeD As System.Windows.Forms.Label
    Private WithEvents BralerioConInoA As System.Windows.Forms.Label
    Private WithEvents BralerioConInoB As System.Windows.Forms.Label
    Private WithEvents BralerioConInoC As System.Windows.Forms.Label
    Private WithEvents BralerioConInoD As System.Windows.Forms.Label
    Friend WithEvents bnText As System.Windows.Forms.Button
End Class
