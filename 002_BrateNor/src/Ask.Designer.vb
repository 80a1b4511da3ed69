<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ask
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
        Me.components = New System.ComponentModel.Container
        Me.pbClose = New System.Windows.Forms.PictureBox
        Me.XI_BX = New System.Windows.Forms.PictureBox
        Me.LAMSG = New System.Windows.Forms.Label
        Me.pbBralerio = New System.Windows.Forms.PictureBox
        Me.pbIcon = New System.Windows.Forms.PictureBox
        Me.LBMSG = New System.Windows.Forms.Label
        Me.NOMSG = New System.Windows.Forms.Label
        Me.YESMSG = New System.Windows.Forms.Label
        Me.CANMSG = New System.Windows.Forms.Label
        Me.XI_AX = New System.Windows.Forms.PictureBox
        Me.TmFocus = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbClose.Location = New System.Drawing.Point(280, 6)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Size = New System.Drawing.Size(24, 18)
        Me.pbClose.TabIndex = 177
        Me.pbClose.TabStop = False
        '
        'XI_BX
        '
        Me.XI_BX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XI_BX.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.XI_BX.Location = New System.Drawing.Point(216, 0)
        Me.XI_BX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_BX.Name = "XI_BX"
        Me.XI_BX.Size = New System.Drawing.Size(100, 30)
        Me.XI_BX.TabIndex = 178
        Me.XI_BX.TabStop = False
        '
        'LAMSG
        '
        Me.LAMSG.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAMSG.AutoEllipsis = True
        Me.LAMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LAMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAMSG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LAMSG.Location = New System.Drawing.Point(78, 54)
        Me.LAMSG.Name = "LAMSG"
        Me.LAMSG.Size = New System.Drawing.Size(207, 43)
        Me.LAMSG.TabIndex = 185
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
        Me.pbBralerio.Size = New System.Drawing.Size(309, 133)
        Me.pbBralerio.TabIndex = 186
        Me.pbBralerio.TabStop = False
        '
        'pbIcon
        '
        Me.pbIcon.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.pbIcon.Location = New System.Drawing.Point(24, 54)
        Me.pbIcon.Name = "pbIcon"
        Me.pbIcon.Size = New System.Drawing.Size(48, 48)
        Me.pbIcon.TabIndex = 187
        Me.pbIcon.TabStop = False
        '
        'LBMSG
        '
        Me.LBMSG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBMSG.AutoEllipsis = True
        Me.LBMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LBMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBMSG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.LBMSG.Location = New System.Drawing.Point(78, 101)
        Me.LBMSG.Name = "LBMSG"
        Me.LBMSG.Size = New System.Drawing.Size(207, 18)
        Me.LBMSG.TabIndex = 188
        '
        'NOMSG
        '
        Me.NOMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NOMSG.AutoEllipsis = True
        Me.NOMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.NOMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NOMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.NOMSG.Location = New System.Drawing.Point(222, 122)
        Me.NOMSG.Name = "NOMSG"
        Me.NOMSG.Size = New System.Drawing.Size(72, 30)
        Me.NOMSG.TabIndex = 0
        Me.NOMSG.Text = "No"
        Me.NOMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'YESMSG
        '
        Me.YESMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.YESMSG.AutoEllipsis = True
        Me.YESMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.YESMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YESMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.YESMSG.Location = New System.Drawing.Point(150, 122)
        Me.YESMSG.Name = "YESMSG"
        Me.YESMSG.Size = New System.Drawing.Size(72, 30)
        Me.YESMSG.TabIndex = 1
        Me.YESMSG.Text = "Yes"
        Me.YESMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CANMSG
        '
        Me.CANMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CANMSG.AutoEllipsis = True
        Me.CANMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.CANMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CANMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.CANMSG.Location = New System.Drawing.Point(78, 122)
        Me.CANMSG.Name = "CANMSG"
        Me.CANMSG.Size = New System.Drawing.Size(72, 30)
        Me.CANMSG.TabIndex = 2
        Me.CANMSG.Text = "Cancel"
        Me.CANMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XI_AX
        '
        Me.XI_AX.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.XI_AX.Dock = System.Windows.Forms.DockStyle.Top
        Me.XI_AX.Location = New System.Drawing.Point(0, 0)
        Me.XI_AX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_AX.Name = "XI_AX"
        Me.XI_AX.Size = New System.Drawing.Size(315, 30)
        Me.XI_AX.TabIndex = 179
        Me.XI_AX.TabStop = False
        '
        'Ask
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(315, 168)
        Me.Controls.Add(Me.NOMSG)
        Me.Controls.Add(Me.YESMSG)
        Me.Controls.Add(Me.CANMSG)
        Me.Controls.Add(Me.LBMSG)
        Me.Controls.Add(Me.pbIcon)
        Me.Controls.Add(Me.LAMSG)
        Me.Controls.Add(Me.pbBralerio)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.XI_BX)
        Me.Controls.Add(Me.XI_AX)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ask"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ask Me..."
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents XI_BX As System.Windows.Forms.PictureBox
    Friend WithEvents LAMSG As System.Windows.Forms.Label
    Friend WithEvents pbBralerio As System.Windows.Forms.PictureBox
    Friend WithEvents pbIcon As System.Windows.Forms.PictureBox
    Friend WithEvents LBMSG As System.Windows.Forms.Label
    Friend WithEvents NOMSG As System.Windows.Forms.Label
    Friend WithEvents YESMSG As System.Windows.Forms.Label
    Friend WithEvents CANMSG As System.Windows.Forms.Label
    Friend WithEvents XI_AX As System.Windows.Forms.PictureBox
    Friend WithEvents TmFocus As System.Windows.Forms.Timer
End Class
