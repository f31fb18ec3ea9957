<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinishCharacterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinishCharacterForm))
        Me.finishCharacterGroupBox = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.rollButton = New System.Windows.Forms.Button
        Me.IntTextBox = New System.Windows.Forms.TextBox
        Me.dexTextBox = New System.Windows.Forms.TextBox
        Me.strTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.classTextBox = New System.Windows.Forms.TextBox
        Me.guildTextBox = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.raceTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.nameTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.racePortraitPictureBox = New System.Windows.Forms.PictureBox
        Me.finishButton = New System.Windows.Forms.Button
        Me.canceledButton = New System.Windows.Forms.Button
        Me.skillsGroupBox = New System.Windows.Forms.GroupBox
        Me.skillsListBox = New System.Windows.Forms.ListBox
        Me.itemsGroupBox = New System.Windows.Forms.GroupBox
        Me.inv8PictureBox = New System.Windows.Forms.PictureBox
        Me.inv7PictureBox = New System.Windows.Forms.PictureBox
        Me.inv6PictureBox = New System.Windows.Forms.PictureBox
        Me.inv5PictureBox = New System.Windows.Forms.PictureBox
        Me.inv4PictureBox = New System.Windows.Forms.PictureBox
        Me.inv3PictureBox = New System.Windows.Forms.PictureBox
        Me.inv2PictureBox = New System.Windows.Forms.PictureBox
        Me.inv1PictureBox = New System.Windows.Forms.PictureBox
        Me.finishCharacterGroupBox.SuspendLayout()
        CType(Me.racePortraitPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.skillsGroupBox.SuspendLayout()
        Me.itemsGroupBox.SuspendLayout()
        CType(Me.inv8PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv7PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv6PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv5PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv4PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv3PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv2PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.inv1PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'finishCharacterGroupBox
        '
        Me.finishCharacterGroupBox.Controls.Add(Me.Label9)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label8)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label7)
        Me.finishCharacterGroupBox.Controls.Add(Me.rollButton)
        Me.finishCharacterGroupBox.Controls.Add(Me.IntTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.dexTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.strTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label6)
        Me.finishCharacterGroupBox.Controls.Add(Me.classTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.guildTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label5)
        Me.finishCharacterGroupBox.Controls.Add(Me.raceTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label4)
        Me.finishCharacterGroupBox.Controls.Add(Me.nameTextBox)
        Me.finishCharacterGroupBox.Controls.Add(Me.Label3)
        Me.finishCharacterGroupBox.Controls.Add(Me.racePortraitPictureBox)
        Me.finishCharacterGroupBox.Location = New System.Drawing.Point(12, 12)
        Me.finishCharacterGroupBox.Name = "finishCharacterGroupBox"
        Me.finishCharacterGroupBox.Size = New System.Drawing.Size(411, 129)
        Me.finishCharacterGroupBox.TabIndex = 1
        Me.finishCharacterGroupBox.TabStop = False
        Me.finishCharacterGroupBox.Text = "Your Character"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(293, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Intelligence"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(293, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Dexterity"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(293, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Strength"
        '
        'rollButton
        '
        Me.rollButton.Location = New System.Drawing.Point(293, 97)
        Me.rollButton.Name = "rollButton"
        Me.rollButton.Size = New System.Drawing.Size(107, 23)
        Me.rollButton.TabIndex = 20
        Me.rollButton.Text = "Roll"
        Me.rollButton.UseVisualStyleBackColor = True
        '
        'IntTextBox
        '
        Me.IntTextBox.Location = New System.Drawing.Point(360, 71)
        Me.IntTextBox.Name = "IntTextBox"
        Me.IntTextBox.ReadOnly = True
        Me.IntTextBox.Size = New System.Drawing.Size(40, 20)
        Me.IntTextBox.TabIndex = 19
        '
        'dexTextBox
        '
        Me.dexTextBox.Location = New System.Drawing.Point(360, 45)
        Me.dexTextBox.Name = "dexTextBox"
        Me.dexTextBox.ReadOnly = True
        Me.dexTextBox.Size = New System.Drawing.Size(40, 20)
        Me.dexTextBox.TabIndex = 18
        '
        'strTextBox
        '
        Me.strTextBox.Location = New System.Drawing.Point(360, 19)
        Me.strTextBox.Name = "strTextBox"
        Me.strTextBox.ReadOnly = True
        Me.strTextBox.Size = New System.Drawing.Size(40, 20)
        Me.strTextBox.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Class"
        '
        'classTextBox
        '
        Me.classTextBox.Location = New System.Drawing.Point(47, 97)
        Me.classTextBox.Name = "classTextBox"
        Me.classTextBox.ReadOnly = True
        Me.classTextBox.Size = New System.Drawing.Size(152, 20)
        Me.classTextBox.TabIndex = 15
        '
        'guildTextBox
        '
        Me.guildTextBox.Location = New System.Drawing.Point(47, 71)
        Me.guildTextBox.Name = "guildTextBox"
        Me.guildTextBox.ReadOnly = True
        Me.guildTextBox.Size = New System.Drawing.Size(152, 20)
        Me.guildTextBox.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Guild"
        '
        'raceTextBox
        '
        Me.raceTextBox.Location = New System.Drawing.Point(47, 45)
        Me.raceTextBox.Name = "raceTextBox"
        Me.raceTextBox.ReadOnly = True
        Me.raceTextBox.Size = New System.Drawing.Size(152, 20)
        Me.raceTextBox.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Race"
        '
        'nameTextBox
        '
        Me.nameTextBox.Location = New System.Drawing.Point(47, 19)
        Me.nameTextBox.Name = "nameTextBox"
        Me.nameTextBox.ReadOnly = True
        Me.nameTextBox.Size = New System.Drawing.Size(152, 20)
        Me.nameTextBox.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Name"
        '
        'racePortraitPictureBox
        '
        Me.racePortraitPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.racePortraitPictureBox.Location = New System.Drawing.Point(205, 25)
        Me.racePortraitPictureBox.Name = "racePortraitPictureBox"
        Me.racePortraitPictureBox.Size = New System.Drawing.Size(82, 95)
        Me.racePortraitPictureBox.TabIndex = 8
        Me.racePortraitPictureBox.TabStop = False
        '
        'finishButton
        '
        Me.finishButton.Location = New System.Drawing.Point(214, 306)
        Me.finishButton.Name = "finishButton"
        Me.finishButton.Size = New System.Drawing.Size(196, 23)
        Me.finishButton.TabIndex = 2
        Me.finishButton.Text = "Finish"
        Me.finishButton.UseVisualStyleBackColor = True
        '
        'canceledButton
        '
        Me.canceledButton.Location = New System.Drawing.Point(12, 306)
        Me.canceledButton.Name = "canceledButton"
        Me.canceledButton.Size = New System.Drawing.Size(75, 23)
        Me.canceledButton.TabIndex = 3
        Me.canceledButton.Text = "Cancel"
        Me.canceledButton.UseVisualStyleBackColor = True
        '
        'skillsGroupBox
        '
        Me.skillsGroupBox.Controls.Add(Me.skillsListBox)
        Me.skillsGroupBox.Location = New System.Drawing.Point(12, 147)
        Me.skillsGroupBox.Name = "skillsGroupBox"
        Me.skillsGroupBox.Size = New System.Drawing.Size(137, 153)
        Me.skillsGroupBox.TabIndex = 4
        Me.skillsGroupBox.TabStop = False
        Me.skillsGroupBox.Text = "Skills"
        '
        'skillsListBox
        '
        Me.skillsListBox.FormattingEnabled = True
        Me.skillsListBox.Location = New System.Drawing.Point(6, 19)
        Me.skillsListBox.Name = "skillsListBox"
        Me.skillsListBox.Size = New System.Drawing.Size(120, 121)
        Me.skillsListBox.TabIndex = 0
        '
        'itemsGroupBox
        '
        Me.itemsGroupBox.Controls.Add(Me.inv8PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv7PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv6PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv5PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv4PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv3PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv2PictureBox)
        Me.itemsGroupBox.Controls.Add(Me.inv1PictureBox)
        Me.itemsGroupBox.Location = New System.Drawing.Point(155, 147)
        Me.itemsGroupBox.Name = "itemsGroupBox"
        Me.itemsGroupBox.Size = New System.Drawing.Size(255, 153)
        Me.itemsGroupBox.TabIndex = 5
        Me.itemsGroupBox.TabStop = False
        Me.itemsGroupBox.Text = "Items"
        '
        'inv8PictureBox
        '
        Me.inv8PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv8PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv8PictureBox.Image = CType(resources.GetObject("inv8PictureBox.Image"), System.Drawing.Image)
        Me.inv8PictureBox.InitialImage = Nothing
        Me.inv8PictureBox.Location = New System.Drawing.Point(180, 88)
        Me.inv8PictureBox.Name = "inv8PictureBox"
        Me.inv8PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv8PictureBox.TabIndex = 7
        Me.inv8PictureBox.TabStop = False
        '
        'inv7PictureBox
        '
        Me.inv7PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv7PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv7PictureBox.Image = CType(resources.GetObject("inv7PictureBox.Image"), System.Drawing.Image)
        Me.inv7PictureBox.InitialImage = Nothing
        Me.inv7PictureBox.Location = New System.Drawing.Point(180, 19)
        Me.inv7PictureBox.Name = "inv7PictureBox"
        Me.inv7PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv7PictureBox.TabIndex = 6
        Me.inv7PictureBox.TabStop = False
        '
        'inv6PictureBox
        '
        Me.inv6PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv6PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv6PictureBox.Image = CType(resources.GetObject("inv6PictureBox.Image"), System.Drawing.Image)
        Me.inv6PictureBox.InitialImage = Nothing
        Me.inv6PictureBox.Location = New System.Drawing.Point(122, 88)
        Me.inv6PictureBox.Name = "inv6PictureBox"
        Me.inv6PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv6PictureBox.TabIndex = 5
        Me.inv6PictureBox.TabStop = False
        '
        'inv5PictureBox
        '
        Me.inv5PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv5PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv5PictureBox.Image = CType(resources.GetObject("inv5PictureBox.Image"), System.Drawing.Image)
        Me.inv5PictureBox.InitialImage = Nothing
        Me.inv5PictureBox.Location = New System.Drawing.Point(122, 19)
        Me.inv5PictureBox.Name = "inv5PictureBox"
        Me.inv5PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv5PictureBox.TabIndex = 4
        Me.inv5PictureBox.TabStop = False
        '
        'inv4PictureBox
        '
        Me.inv4PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv4PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv4PictureBox.Image = CType(resources.GetObject("inv4PictureBox.Image"), System.Drawing.Image)
        Me.inv4PictureBox.InitialImage = Nothing
        Me.inv4PictureBox.Location = New System.Drawing.Point(64, 88)
        Me.inv4PictureBox.Name = "inv4PictureBox"
        Me.inv4PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv4PictureBox.TabIndex = 3
        Me.inv4PictureBox.TabStop = False
        '
        'inv3PictureBox
        '
        Me.inv3PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv3PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv3PictureBox.Image = CType(resources.GetObject("inv3PictureBox.Image"), System.Drawing.Image)
        Me.inv3PictureBox.InitialImage = Nothing
        Me.inv3PictureBox.Location = New System.Drawing.Point(64, 19)
        Me.inv3PictureBox.Name = "inv3PictureBox"
        Me.inv3PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv3PictureBox.TabIndex = 2
        Me.inv3PictureBox.TabStop = False
        '
        'inv2PictureBox
        '
        Me.inv2PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv2PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv2PictureBox.Image = CType(resources.GetObject("inv2PictureBox.Image"), System.Drawing.Image)
        Me.inv2PictureBox.InitialImage = Nothing
        Me.inv2PictureBox.Location = New System.Drawing.Point(6, 88)
        Me.inv2PictureBox.Name = "inv2PictureBox"
        Me.inv2PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv2PictureBox.TabIndex = 1
        Me.inv2PictureBox.TabStop = False
        '
        'inv1PictureBox
        '
        Me.inv1PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.inv1PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.inv1PictureBox.Image = CType(resources.GetObject("inv1PictureBox.Image"), System.Drawing.Image)
        Me.inv1PictureBox.InitialImage = Nothing
        Me.inv1PictureBox.Location = New System.Drawing.Point(6, 19)
        Me.inv1PictureBox.Name = "inv1PictureBox"
        Me.inv1PictureBox.Size = New System.Drawing.Size(52, 52)
        Me.inv1PictureBox.TabIndex = 0
        Me.inv1PictureBox.TabStop = False
        '
        'FinishCharacterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 341)
        Me.Controls.Add(Me.itemsGroupBox)
        Me.Controls.Add(Me.skillsGroupBox)
        Me.Controls.Add(Me.canceledButton)
        Me.Controls.Add(Me.finishButton)
        Me.Controls.Add(Me.finishCharacterGroupBox)
        Me.Name = "FinishCharacterForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Finish Character"
        Me.finishCharacterGroupBox.ResumeLayout(False)
        Me.finishCharacterGroupBox.PerformLayout()
        CType(Me.racePortraitPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.skillsGroupBox.ResumeLayout(False)
        Me.itemsGroupBox.ResumeLayout(False)
        CType(Me.inv8PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv7PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv6PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv5PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv4PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv3PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv2PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.inv1PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents finishCharacterGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents nameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents racePortraitPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents classTextBox As System.Windows.Forms.TextBox
    Friend WithEvents guildTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents raceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rollButton As System.Windows.Forms.Button
    Friend WithEvents IntTextBox As System.Windows.Forms.TextBox
    Friend WithEvents dexTextBox As System.Windows.Forms.TextBox
    Friend WithEvents strTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents finishButton As System.Windows.Forms.Button
    Friend WithEvents canceledButton As System.Windows.Forms.Button
    Friend WithEvents skillsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents skillsListBox As System.Windows.Forms.ListBox
    Friend WithEvents itemsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents inv8PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv7PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv6PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv5PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv4PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv3PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv2PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents inv1PictureBox As System.Windows.Forms.PictureBox
End Class
