<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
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
        Me.pbClose = New System.Windows.Forms.PictureBox
        Me.XI_BX = New System.Windows.Forms.PictureBox
        Me.XI_AX = New System.Windows.Forms.PictureBox
        Me.pbBralerio = New System.Windows.Forms.PictureBox
        Me.CH_AutoOpenProject = New System.Windows.Forms.CheckBox
        Me.CH_AutoOpenBuild = New System.Windows.Forms.CheckBox
        Me.CH_AutoBuildProject = New System.Windows.Forms.CheckBox
        Me.CH_AutoBuildFile = New System.Windows.Forms.CheckBox
        Me.CH_AlwaysActiveXCopy = New System.Windows.Forms.CheckBox
        Me.CH_IntegratedActiveX = New System.Windows.Forms.CheckBox
        Me.CH_IntegratedControls = New System.Windows.Forms.CheckBox
        Me.CH_AlwaysIconCopy = New System.Windows.Forms.CheckBox
        Me.CH_AlwaysImageCopy = New System.Windows.Forms.CheckBox
        Me.CH_PublicState = New System.Windows.Forms.CheckBox
        Me.CH_OnlineUpdates = New System.Windows.Forms.CheckBox
        Me.OKMSG = New System.Windows.Forms.Label
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.pbClose.Location = New System.Drawing.Point(325, 6)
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
        Me.XI_BX.Location = New System.Drawing.Point(261, 0)
        Me.XI_BX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_BX.Name = "XI_BX"
        Me.XI_BX.Size = New System.Drawing.Size(100, 30)
        Me.XI_BX.TabIndex = 178
        Me.XI_BX.TabStop = False
        '
        'XI_AX
        '
        Me.XI_AX.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.XI_AX.Dock = System.Windows.Forms.DockStyle.Top
        Me.XI_AX.Location = New System.Drawing.Point(0, 0)
        Me.XI_AX.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.XI_AX.Name = "XI_AX"
        Me.XI_AX.Size = New System.Drawing.Size(360, 30)
        Me.XI_AX.TabIndex = 179
        Me.XI_AX.TabStop = False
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
        Me.pbBralerio.Size = New System.Drawing.Size(354, 327)
        Me.pbBralerio.TabIndex = 186
        Me.pbBralerio.TabStop = False
        '
        'CH_AutoOpenProject
        '
        Me.CH_AutoOpenProject.AutoEllipsis = True
        Me.CH_AutoOpenProject.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AutoOpenProject.Checked = True
        Me.CH_AutoOpenProject.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_AutoOpenProject.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AutoOpenProject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AutoOpenProject.Location = New System.Drawing.Point(24, 48)
        Me.CH_AutoOpenProject.Name = "CH_AutoOpenProject"
        Me.CH_AutoOpenProject.Size = New System.Drawing.Size(312, 20)
        Me.CH_AutoOpenProject.TabIndex = 0
        Me.CH_AutoOpenProject.Text = "Automatically open last loaded file on structure"
        Me.CH_AutoOpenProject.UseVisualStyleBackColor = False
        '
        'CH_AutoOpenBuild
        '
        Me.CH_AutoOpenBuild.AutoEllipsis = True
        Me.CH_AutoOpenBuild.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AutoOpenBuild.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AutoOpenBuild.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AutoOpenBuild.Location = New System.Drawing.Point(24, 68)
        Me.CH_AutoOpenBuild.Name = "CH_AutoOpenBuild"
        Me.CH_AutoOpenBuild.Size = New System.Drawing.Size(312, 20)
        Me.CH_AutoOpenBuild.TabIndex = 1
        Me.CH_AutoOpenBuild.Text = "Automatically open last building"
        Me.CH_AutoOpenBuild.UseVisualStyleBackColor = False
        '
        'CH_AutoBuildProject
        '
        Me.CH_AutoBuildProject.AutoEllipsis = True
        Me.CH_AutoBuildProject.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AutoBuildProject.Checked = True
        Me.CH_AutoBuildProject.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_AutoBuildProject.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AutoBuildProject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AutoBuildProject.Location = New System.Drawing.Point(24, 88)
        Me.CH_AutoBuildProject.Name = "CH_AutoBuildProject"
        Me.CH_AutoBuildProject.Size = New System.Drawing.Size(312, 20)
        Me.CH_AutoBuildProject.TabIndex = 2
        Me.CH_AutoBuildProject.Text = "Automatically generate source code on load structure"
        Me.CH_AutoBuildProject.UseVisualStyleBackColor = False
        '
        'CH_AutoBuildFile
        '
        Me.CH_AutoBuildFile.AutoEllipsis = True
        Me.CH_AutoBuildFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AutoBuildFile.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AutoBuildFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AutoBuildFile.Location = New System.Drawing.Point(24, 108)
        Me.CH_AutoBuildFile.Name = "CH_AutoBuildFile"
        Me.CH_AutoBuildFile.Size = New System.Drawing.Size(312, 20)
        Me.CH_AutoBuildFile.TabIndex = 3
        Me.CH_AutoBuildFile.Text = "Automatically generate source code on open file"
        Me.CH_AutoBuildFile.UseVisualStyleBackColor = False
        '
        'CH_AlwaysActiveXCopy
        '
        Me.CH_AlwaysActiveXCopy.AutoEllipsis = True
        Me.CH_AlwaysActiveXCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AlwaysActiveXCopy.Checked = True
        Me.CH_AlwaysActiveXCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_AlwaysActiveXCopy.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AlwaysActiveXCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AlwaysActiveXCopy.Location = New System.Drawing.Point(24, 136)
        Me.CH_AlwaysActiveXCopy.Name = "CH_AlwaysActiveXCopy"
        Me.CH_AlwaysActiveXCopy.Size = New System.Drawing.Size(312, 20)
        Me.CH_AlwaysActiveXCopy.TabIndex = 4
        Me.CH_AlwaysActiveXCopy.Text = "Always process ActiveX copy (.dll)"
        Me.CH_AlwaysActiveXCopy.UseVisualStyleBackColor = False
        '
        'CH_IntegratedActiveX
        '
        Me.CH_IntegratedActiveX.AutoEllipsis = True
        Me.CH_IntegratedActiveX.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_IntegratedActiveX.Checked = True
        Me.CH_IntegratedActiveX.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_IntegratedActiveX.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_IntegratedActiveX.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_IntegratedActiveX.Location = New System.Drawing.Point(24, 156)
        Me.CH_IntegratedActiveX.Name = "CH_IntegratedActiveX"
        Me.CH_IntegratedActiveX.Size = New System.Drawing.Size(312, 20)
        Me.CH_IntegratedActiveX.TabIndex = 5
        Me.CH_IntegratedActiveX.Text = "Always process ActiveX to all integrated container"
        Me.CH_IntegratedActiveX.UseVisualStyleBackColor = False
        '
        'CH_IntegratedControls
        '
        Me.CH_IntegratedControls.AutoEllipsis = True
        Me.CH_IntegratedControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_IntegratedControls.Checked = True
        Me.CH_IntegratedControls.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_IntegratedControls.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_IntegratedControls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_IntegratedControls.Location = New System.Drawing.Point(24, 176)
        Me.CH_IntegratedControls.Name = "CH_IntegratedControls"
        Me.CH_IntegratedControls.Size = New System.Drawing.Size(312, 20)
        Me.CH_IntegratedControls.TabIndex = 6
        Me.CH_IntegratedControls.Text = "Always publish .ocx to all other containers"
        Me.CH_IntegratedControls.UseVisualStyleBackColor = False
        '
        'CH_AlwaysIconCopy
        '
        Me.CH_AlwaysIconCopy.AutoEllipsis = True
        Me.CH_AlwaysIconCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AlwaysIconCopy.Checked = True
        Me.CH_AlwaysIconCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_AlwaysIconCopy.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AlwaysIconCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AlwaysIconCopy.Location = New System.Drawing.Point(24, 204)
        Me.CH_AlwaysIconCopy.Name = "CH_AlwaysIconCopy"
        Me.CH_AlwaysIconCopy.Size = New System.Drawing.Size(312, 20)
        Me.CH_AlwaysIconCopy.TabIndex = 7
        Me.CH_AlwaysIconCopy.Text = "Always process custom icons file"
        Me.CH_AlwaysIconCopy.UseVisualStyleBackColor = False
        '
        'CH_AlwaysImageCopy
        '
        Me.CH_AlwaysImageCopy.AutoEllipsis = True
        Me.CH_AlwaysImageCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_AlwaysImageCopy.Checked = True
        Me.CH_AlwaysImageCopy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_AlwaysImageCopy.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_AlwaysImageCopy.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_AlwaysImageCopy.Location = New System.Drawing.Point(24, 224)
        Me.CH_AlwaysImageCopy.Name = "CH_AlwaysImageCopy"
        Me.CH_AlwaysImageCopy.Size = New System.Drawing.Size(312, 20)
        Me.CH_AlwaysImageCopy.TabIndex = 8
        Me.CH_AlwaysImageCopy.Text = "Always process graphic image"
        Me.CH_AlwaysImageCopy.UseVisualStyleBackColor = False
        '
        'CH_PublicState
        '
        Me.CH_PublicState.AutoEllipsis = True
        Me.CH_PublicState.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_PublicState.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_PublicState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_PublicState.Location = New System.Drawing.Point(24, 252)
        Me.CH_PublicState.Name = "CH_PublicState"
        Me.CH_PublicState.Size = New System.Drawing.Size(312, 20)
        Me.CH_PublicState.TabIndex = 9
        Me.CH_PublicState.Text = "Public state file"
        Me.CH_PublicState.UseVisualStyleBackColor = False
        '
        'CH_OnlineUpdates
        '
        Me.CH_OnlineUpdates.AutoEllipsis = True
        Me.CH_OnlineUpdates.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CH_OnlineUpdates.Checked = True
        Me.CH_OnlineUpdates.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CH_OnlineUpdates.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH_OnlineUpdates.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(75, Byte), Integer), CType(CType(112, Byte), Integer))
        Me.CH_OnlineUpdates.Location = New System.Drawing.Point(24, 280)
        Me.CH_OnlineUpdates.Name = "CH_OnlineUpdates"
        Me.CH_OnlineUpdates.Size = New System.Drawing.Size(312, 20)
        Me.CH_OnlineUpdates.TabIndex = 10
        Me.CH_OnlineUpdates.Text = "Online updates"
        Me.CH_OnlineUpdates.UseVisualStyleBackColor = False
        '
        'OKMSG
        '
        Me.OKMSG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OKMSG.AutoEllipsis = True
        Me.OKMSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.OKMSG.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OKMSG.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.OKMSG.Location = New System.Drawing.Point(267, 316)
        Me.OKMSG.Name = "OKMSG"
        Me.OKMSG.Size = New System.Drawing.Size(72, 30)
        Me.OKMSG.TabIndex = 11
        Me.OKMSG.Text = "Close"
        Me.OKMSG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(94, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 362)
        Me.Controls.Add(Me.OKMSG)
        Me.Controls.Add(Me.CH_AutoOpenProject)
        Me.Controls.Add(Me.CH_AutoOpenBuild)
        Me.Controls.Add(Me.CH_AutoBuildProject)
        Me.Controls.Add(Me.CH_AutoBuildFile)
        Me.Controls.Add(Me.CH_AlwaysActiveXCopy)
        Me.Controls.Add(Me.CH_IntegratedActiveX)
        Me.Controls.Add(Me.CH_IntegratedControls)
        Me.Controls.Add(Me.CH_AlwaysIconCopy)
        Me.Controls.Add(Me.CH_AlwaysImageCopy)
        Me.Controls.Add(Me.CH_PublicState)
        Me.Controls.Add(Me.CH_OnlineUpdates)
        Me.Controls.Add(Me.pbBralerio)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.XI_BX)
        Me.Controls.Add(Me.XI_AX)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.Opacity = 0R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Properties"
        CType(Me.pbClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_BX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XI_AX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBralerio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbClose As System.Windows.Forms.PictureBox
    Friend WithEvents XI_BX As System.Windows.Forms.PictureBox
    Friend WithEvents XI_AX As System.Windows.Forms.PictureBox
    Friend WithEvents pbBralerio As System.Windows.Forms.PictureBox
    Friend WithEvents CH_AutoOpenProject As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AutoOpenBuild As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AutoBuildProject As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AutoBuildFile As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AlwaysActiveXCopy As System.Windows.Forms.CheckBox
    Friend WithEvents CH_IntegratedActiveX As System.Windows.Forms.CheckBox
    Friend WithEvents CH_IntegratedControls As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AlwaysIconCopy As System.Windows.Forms.CheckBox
    Friend WithEvents CH_AlwaysImageCopy As System.Windows.Forms.CheckBox
    Friend WithEvents CH_PublicState As System.Windows.Forms.CheckBox
    Friend WithEvents CH_OnlineUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents OKMSG As System.Windows.Forms.Label
End Class
