<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class selectRaceForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(selectRaceForm))
        Me.raceDescPictureBox = New System.Windows.Forms.PictureBox()
        Me.maleRadioButton = New System.Windows.Forms.RadioButton()
        Me.femaleRadioButton = New System.Windows.Forms.RadioButton()
        Me.raceComboBox = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nextButton = New System.Windows.Forms.Button()
        Me.raceDescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.racePortrait5PictureBox = New System.Windows.Forms.PictureBox()
        Me.racePortrait1PictureBox = New System.Windows.Forms.PictureBox()
        Me.racePortrait6PictureBox = New System.Windows.Forms.PictureBox()
        Me.racePortrait4PictureBox = New System.Windows.Forms.PictureBox()
        Me.racePortrait3PictureBox = New System.Windows.Forms.PictureBox()
        Me.racePortrait2PictureBox = New System.Windows.Forms.PictureBox()
        Me.canceledButton = New System.Windows.Forms.Button()
        CType(Me.raceDescPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.racePortrait5PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait1PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait6PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait4PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait3PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.racePortrait2PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'raceDescPictureBox
        '
        Me.raceDescPictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.raceDescPictureBox.Image = CType(resources.GetObject("raceDescPictureBox.Image"), System.Drawing.Image)
        Me.raceDescPictureBox.Location = New System.Drawing.Point(341, 12)
        Me.raceDescPictureBox.Name = "raceDescPictureBox"
        Me.raceDescPictureBox.Size = New System.Drawing.Size(322, 358)
        Me.raceDescPictureBox.TabIndex = 0
        Me.raceDescPictureBox.TabStop = False
        '
        'maleRadioButton
        '
        Me.maleRadioButton.AutoSize = True
        Me.maleRadioButton.Location = New System.Drawing.Point(13, 13)
        Me.maleRadioButton.Name = "maleRadioButton"
        Me.maleRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.maleRadioButton.TabIndex = 1
        Me.maleRadioButton.TabStop = True
        Me.maleRadioButton.Text = "Male"
        Me.maleRadioButton.UseVisualStyleBackColor = True
        '
        'femaleRadioButton
        '
        Me.femaleRadioButton.AutoSize = True
        Me.femaleRadioButton.Location = New System.Drawing.Point(68, 13)
        Me.femaleRadioButton.Name = "femaleRadioButton"
        Me.femaleRadioButton.Size = New System.Drawing.Size(59, 17)
        Me.femaleRadioButton.TabIndex = 2
        Me.femaleRadioButton.TabStop = True
        Me.femaleRadioButton.Text = "Female"
        Me.femaleRadioButton.UseVisualStyleBackColor = True
        '
        'raceComboBox
        '
        Me.raceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.raceComboBox.FormattingEnabled = True
        Me.raceComboBox.Location = New System.Drawing.Point(205, 12)
        Me.raceComboBox.Name = "raceComboBox"
        Me.raceComboBox.Size = New System.Drawing.Size(130, 21)
        Me.raceComboBox.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Select Race"
        '
        'nextButton
        '
        Me.nextButton.Location = New System.Drawing.Point(205, 347)
        Me.nextButton.Name = "nextButton"
        Me.nextButton.Size = New System.Drawing.Size(130, 23)
        Me.nextButton.TabIndex = 5
        Me.nextButton.Text = "Next"
        Me.nextButton.UseVisualStyleBackColor = True
        '
        'raceDescriptionTextBox
        '
        Me.raceDescriptionTextBox.Location = New System.Drawing.Point(12, 39)
        Me.raceDescriptionTextBox.Multiline = True
        Me.raceDescriptionTextBox.Name = "raceDescriptionTextBox"
        Me.raceDescriptionTextBox.ReadOnly = True
        Me.raceDescriptionTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.raceDescriptionTextBox.Size = New System.Drawing.Size(323, 68)
        Me.raceDescriptionTextBox.TabIndex = 6
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.racePortrait5PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait1PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait6PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait4PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait3PictureBox)
        Me.GroupBox1.Controls.Add(Me.racePortrait2PictureBox)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 113)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 228)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Portrait"
        '
        'racePortrait5PictureBox
        '
        Me.racePortrait5PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait5PictureBox.Location = New System.Drawing.Point(116, 120)
        Me.racePortrait5PictureBox.Name = "racePortrait5PictureBox"
        Me.racePortrait5PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait5PictureBox.TabIndex = 8
        Me.racePortrait5PictureBox.TabStop = False
        '
        'racePortrait1PictureBox
        '
        Me.racePortrait1PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait1PictureBox.Location = New System.Drawing.Point(28, 19)
        Me.racePortrait1PictureBox.Name = "racePortrait1PictureBox"
        Me.racePortrait1PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait1PictureBox.TabIndex = 7
        Me.racePortrait1PictureBox.TabStop = False
        '
        'racePortrait6PictureBox
        '
        Me.racePortrait6PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait6PictureBox.Location = New System.Drawing.Point(204, 120)
        Me.racePortrait6PictureBox.Name = "racePortrait6PictureBox"
        Me.racePortrait6PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait6PictureBox.TabIndex = 6
        Me.racePortrait6PictureBox.TabStop = False
        '
        'racePortrait4PictureBox
        '
        Me.racePortrait4PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait4PictureBox.Location = New System.Drawing.Point(28, 120)
        Me.racePortrait4PictureBox.Name = "racePortrait4PictureBox"
        Me.racePortrait4PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait4PictureBox.TabIndex = 5
        Me.racePortrait4PictureBox.TabStop = False
        '
        'racePortrait3PictureBox
        '
        Me.racePortrait3PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait3PictureBox.Location = New System.Drawing.Point(204, 19)
        Me.racePortrait3PictureBox.Name = "racePortrait3PictureBox"
        Me.racePortrait3PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait3PictureBox.TabIndex = 4
        Me.racePortrait3PictureBox.TabStop = False
        '
        'racePortrait2PictureBox
        '
        Me.racePortrait2PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortrait2PictureBox.Location = New System.Drawing.Point(116, 19)
        Me.racePortrait2PictureBox.Name = "racePortrait2PictureBox"
        Me.racePortrait2PictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortrait2PictureBox.TabIndex = 3
        Me.racePortrait2PictureBox.TabStop = False
        '
        'canceledButton
        '
        Me.canceledButton.Location = New System.Drawing.Point(13, 346)
        Me.canceledButton.Name = "canceledButton"
        Me.canceledButton.Size = New System.Drawing.Size(75, 23)
        Me.canceledButton.TabIndex = 8
        Me.canceledButton.Text = "Cancel"
        Me.canceledButton.UseVisualStyleBackColor = True
        '
        'selectRaceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(673, 381)
        Me.Controls.Add(Me.canceledButton)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.raceDescriptionTextBox)
        Me.Controls.Add(Me.nextButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.raceComboBox)
        Me.Controls.Add(Me.femaleRadioButton)
        Me.Controls.Add(Me.maleRadioButton)
        Me.Controls.Add(Me.raceDescPictureBox)
        Me.Name = "selectRaceForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.raceDescPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.racePortrait5PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait1PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait6PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait4PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait3PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.racePortrait2PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents raceDescPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents maleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents femaleRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents raceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nextButton As System.Windows.Forms.Button
    Friend WithEvents raceDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents racePortrait5PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait1PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait6PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait4PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait3PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents racePortrait2PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents canceledButton As System.Windows.Forms.Button
End Class
