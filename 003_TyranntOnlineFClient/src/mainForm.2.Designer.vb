<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statusToolStripLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mainGroupBox = New System.Windows.Forms.GroupBox()
        Me.socialGroupBox = New System.Windows.Forms.GroupBox()
        Me.usersListView = New System.Windows.Forms.ListView()
        Me.socialToolStrip = New System.Windows.Forms.ToolStrip()
        Me.refreshSocialToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.welcomeSocialToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.mainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.logoutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.StatusStrip1.SuspendLayout()
        Me.socialGroupBox.SuspendLayout()
        Me.socialToolStrip.SuspendLayout()
        Me.mainToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusToolStripLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 414)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(837, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "statusStrip"
        '
        'statusToolStripLabel
        '
        Me.statusToolStripLabel.Name = "statusToolStripLabel"
        Me.statusToolStripLabel.Size = New System.Drawing.Size(0, 17)
        '
        'mainGroupBox
        '
        Me.mainGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.mainGroupBox.Location = New System.Drawing.Point(12, 28)
        Me.mainGroupBox.Name = "mainGroupBox"
        Me.mainGroupBox.Size = New System.Drawing.Size(529, 383)
        Me.mainGroupBox.TabIndex = 2
        Me.mainGroupBox.TabStop = False
        '
        'socialGroupBox
        '
        Me.socialGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.socialGroupBox.Controls.Add(Me.usersListView)
        Me.socialGroupBox.Controls.Add(Me.socialToolStrip)
        Me.socialGroupBox.Location = New System.Drawing.Point(547, 28)
        Me.socialGroupBox.Name = "socialGroupBox"
        Me.socialGroupBox.Size = New System.Drawing.Size(278, 383)
        Me.socialGroupBox.TabIndex = 3
        Me.socialGroupBox.TabStop = False
        Me.socialGroupBox.Text = "Social Panel"
        '
        'usersListView
        '
        Me.usersListView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.usersListView.FullRowSelect = True
        Me.usersListView.GridLines = True
        Me.usersListView.Location = New System.Drawing.Point(3, 41)
        Me.usersListView.Name = "usersListView"
        Me.usersListView.Size = New System.Drawing.Size(272, 339)
        Me.usersListView.TabIndex = 0
        Me.usersListView.UseCompatibleStateImageBehavior = False
        Me.usersListView.View = System.Windows.Forms.View.Details
        '
        'socialToolStrip
        '
        Me.socialToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.refreshSocialToolStripButton, Me.ToolStripSeparator2, Me.welcomeSocialToolStripLabel})
        Me.socialToolStrip.Location = New System.Drawing.Point(3, 16)
        Me.socialToolStrip.Name = "socialToolStrip"
        Me.socialToolStrip.Size = New System.Drawing.Size(272, 25)
        Me.socialToolStrip.TabIndex = 1
        '
        'refreshSocialToolStripButton
        '
        Me.refreshSocialToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.refreshSocialToolStripButton.Image = CType(resources.GetObject("refreshSocialToolStripButton.Image"), System.Drawing.Image)
        Me.refreshSocialToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.refreshSocialToolStripButton.Name = "refreshSocialToolStripButton"
        Me.refreshSocialToolStripButton.Size = New System.Drawing.Size(71, 22)
        Me.refreshSocialToolStripButton.Text = "Refresh List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'welcomeSocialToolStripLabel
        '
        Me.welcomeSocialToolStripLabel.Name = "welcomeSocialToolStripLabel"
        Me.welcomeSocialToolStripLabel.Size = New System.Drawing.Size(0, 22)
        '
        'mainToolStrip
        '
        Me.mainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.logoutToolStripButton, Me.ToolStripSeparator1})
        Me.mainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.mainToolStrip.Name = "mainToolStrip"
        Me.mainToolStrip.Size = New System.Drawing.Size(837, 25)
        Me.mainToolStrip.TabIndex = 1
        '
        'logoutToolStripButton
        '
        Me.logoutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.logoutToolStripButton.Image = CType(resources.GetObject("logoutToolStripButton.Image"), System.Drawing.Image)
        Me.logoutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.logoutToolStripButton.Name = "logoutToolStripButton"
        Me.logoutToolStripButton.Size = New System.Drawing.Size(49, 22)
        Me.logoutToolStripButton.Text = "Logout"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 436)
        Me.Controls.Add(Me.socialGroupBox)
        Me.Controls.Add(Me.mainGroupBox)
        Me.Controls.Add(Me.mainToolStrip)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "mainForm"
        Me.Text = "Tyrannt Online"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.socialGroupBox.ResumeLayout(False)
        Me.socialGroupBox.PerformLayout()
        Me.socialToolStrip.ResumeLayout(False)
        Me.socialToolStrip.PerformLayout()
        Me.mainToolStrip.ResumeLayout(False)
        Me.mainToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mainGroupBox As System.Windows.Forms.GroupBox

End Class
