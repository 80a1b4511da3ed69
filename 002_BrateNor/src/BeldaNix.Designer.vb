<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BeldaNix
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
        Me.components = New System.ComponentModel.Container()
        Me.TmLoad = New System.Windows.Forms.Timer(Me.components)
        Me.TmHide = New System.Windows.Forms.Timer(Me.components)
        Me.LAIN = New System.Windows.Forms.Label()
        Me.pbBody = New System.Windows.Forms.PictureBox()
        Me.pbText = New System.Windows.Forms.PictureBox()
        CType(Me.pbBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LAIN
        '
        Me.LAIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAIN.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.LAIN.Font = New System.Drawing.Font("Segoe Condensed", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAIN.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LAIN.Location = New System.Drawing.Point(30, 209)
        Me.LAIN.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LAIN.Name = "LAIN"
        Me.LAIN.Size = New System.Drawing.Size(316, 13)
        Me.LAIN.TabIndex = 185
        Me.LAIN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LAIN.Visible = False
        '
        'pbBody
        '
        Me.pbBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.pbBody.Location = New System.Drawing.Point(2, 180)
        Me.pbBody.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbBody.Name = "pbBody"
        Me.pbBody.Size = New System.Drawing.Size(364, 62)
        Me.pbBody.TabIndex = 186
        Me.pbBody.TabStop = False
        '
        'pbText
        '
        Me.pbText.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.pbText.Location = New System.Drawing.Point(2, 2)
        Me.pbText.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.pbText.Name = "pbText"
        Me.pbText.Size = New System.Drawing.Size(364, 176)
        Me.pbText.TabIndex = 187
        Me.pbText.TabStop = False
        '
        'BeldaNix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(368, 244)
        Me.Controls.Add(Me.pbText)
        Me.Controls.Add(Me.LAIN)
        Me.Controls.Add(Me.pbBody)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BeldaNix"
        Me.Opacity = 0.97R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BeldaNix"
        CType(Me.pbBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TmLoad As System.Windows.Forms.Timer
    Friend WithEvents TmHide As System.Windows.Forms.Timer
    Friend WithEvents LAIN As System.Windows.Forms.Label
    Friend WithEvents pbBody As System.Windows.Forms.PictureBox
    Friend WithEvents pbText As System.Windows.Forms.PictureBox
End Class
