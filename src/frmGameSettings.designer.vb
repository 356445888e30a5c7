<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameSettings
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
        Me.chkBackupPreRun = New System.Windows.Forms.CheckBox()
        Me.chkBackupDuringRun = New System.Windows.Forms.CheckBox()
        Me.chkBackupPostRun = New System.Windows.Forms.CheckBox()
        Me.grpButton = New System.Windows.Forms.GroupBox()
        Me.btnButtonImageBrowse = New System.Windows.Forms.Button()
        Me.txtButtonImagePath = New System.Windows.Forms.TextBox()
        Me.lblButtonImage = New System.Windows.Forms.Label()
        Me.lblButtonHeight = New System.Windows.Forms.Label()
        Me.lblButtonWidth = New System.Windows.Forms.Label()
        Me.txtButtonWidth = New System.Windows.Forms.TextBox()
        Me.txtButtonHeight = New System.Windows.Forms.TextBox()
        Me.txtButtonX = New System.Windows.Forms.TextBox()
        Me.txtButtonY = New System.Windows.Forms.TextBox()
        Me.lblButtonSize = New System.Windows.Forms.Label()
        Me.lblButtonY = New System.Windows.Forms.Label()
        Me.lblButtonX = New System.Windows.Forms.Label()
        Me.lblButtonPosition = New System.Windows.Forms.Label()
        Me.grpGame = New System.Windows.Forms.GroupBox()
        Me.chkIsInstalled = New System.Windows.Forms.CheckBox()
        Me.txtGameSavedGameFileNameExpression = New System.Windows.Forms.TextBox()
        Me.lblGameSavedGameFileNameExpression = New System.Windows.Forms.Label()
        Me.btnGameSavedGamesPathBrowse = New System.Windows.Forms.Button()
        Me.txtGameSavedGamesPath = New System.Windows.Forms.TextBox()
        Me.lblGameSavedGamesPath = New System.Windows.Forms.Label()
        Me.btnGameEXEPathBrowse = New System.Windows.Forms.Button()
        Me.txtGameEXEPath = New System.Windows.Forms.TextBox()
        Me.lblGameEXEPath = New System.Windows.Forms.Label()
        Me.txtGameName = New System.Windows.Forms.TextBox()
        Me.lblGameName = New System.Windows.Forms.Label()
        Me.txtGameID = New System.Windows.Forms.TextBox()
        Me.lblGameID = New System.Windows.Forms.Label()
        Me.grpBackup = New System.Windows.Forms.GroupBox()
        Me.lblBackup = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCreateDesktopShortcut = New System.Windows.Forms.Button()
        Me.grpButton.SuspendLayout()
        Me.grpGame.SuspendLayout()
        Me.grpBackup.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkBackupPreRun
        '
        Me.chkBackupPreRun.AutoSize = True
        Me.chkBackupPreRun.Location = New System.Drawing.Point(38, 32)
        Me.chkBackupPreRun.Name = "chkBackupPreRun"
        Me.chkBackupPreRun.Size = New System.Drawing.Size(65, 17)
        Me.chkBackupPreRun.TabIndex = 1
        Me.chkBackupPreRun.Text = "Pre Run"
        Me.chkBackupPreRun.UseVisualStyleBackColor = True
        '
        'chkBackupDuringRun
        '
        Me.chkBackupDuringRun.AutoSize = True
        Me.chkBackupDuringRun.Location = New System.Drawing.Point(109, 32)
        Me.chkBackupDuringRun.Name = "chkBackupDuringRun"
        Me.chkBackupDuringRun.Size = New System.Drawing.Size(80, 17)
        Me.chkBackupDuringRun.TabIndex = 2
        Me.chkBackupDuringRun.Text = "During Run"
        Me.chkBackupDuringRun.UseVisualStyleBackColor = True
        '
        'chkBackupPostRun
        '
        Me.chkBackupPostRun.AutoSize = True
        Me.chkBackupPostRun.Location = New System.Drawing.Point(195, 32)
        Me.chkBackupPostRun.Name = "chkBackupPostRun"
        Me.chkBackupPostRun.Size = New System.Drawing.Size(70, 17)
        Me.chkBackupPostRun.TabIndex = 3
        Me.chkBackupPostRun.Text = "Post Run"
        Me.chkBackupPostRun.UseVisualStyleBackColor = True
        '
        'grpButton
        '
        Me.grpButton.Controls.Add(Me.btnButtonImageBrowse)
        Me.grpButton.Controls.Add(Me.txtButtonImagePath)
        Me.grpButton.Controls.Add(Me.lblButtonImage)
        Me.grpButton.Controls.Add(Me.lblButtonHeight)
        Me.grpButton.Controls.Add(Me.lblButtonWidth)
        Me.grpButton.Controls.Add(Me.txtButtonWidth)
        Me.grpButton.Controls.Add(Me.txtButtonHeight)
        Me.grpButton.Controls.Add(Me.txtButtonX)
        Me.grpButton.Controls.Add(Me.txtButtonY)
        Me.grpButton.Controls.Add(Me.lblButtonSize)
        Me.grpButton.Controls.Add(Me.lblButtonY)
        Me.grpButton.Controls.Add(Me.lblButtonX)
        Me.grpButton.Controls.Add(Me.lblButtonPosition)
        Me.grpButton.Location = New System.Drawing.Point(12, 298)
        Me.grpButton.Name = "grpButton"
        Me.grpButton.Size = New System.Drawing.Size(271, 100)
        Me.grpButton.TabIndex = 2
        Me.grpButton.TabStop = False
        Me.grpButton.Text = "Button Settings"
        '
        'btnButtonImageBrowse
        '
        Me.btnButtonImageBrowse.Location = New System.Drawing.Point(241, 71)
        Me.btnButtonImageBrowse.Name = "btnButtonImageBrowse"
        Me.btnButtonImageBrowse.Size = New System.Drawing.Size(24, 23)
        Me.btnButtonImageBrowse.TabIndex = 12
        Me.btnButtonImageBrowse.Text = "..."
        Me.btnButtonImageBrowse.UseVisualStyleBackColor = True
        '
        'txtButtonImagePath
        '
        Me.txtButtonImagePath.Location = New System.Drawing.Point(62, 73)
        Me.txtButtonImagePath.Name = "txtButtonImagePath"
        Me.txtButtonImagePath.ReadOnly = True
        Me.txtButtonImagePath.Size = New System.Drawing.Size(173, 20)
        Me.txtButtonImagePath.TabIndex = 11
        '
        'lblButtonImage
        '
        Me.lblButtonImage.AutoSize = True
        Me.lblButtonImage.Location = New System.Drawing.Point(6, 74)
        Me.lblButtonImage.Name = "lblButtonImage"
        Me.lblButtonImage.Size = New System.Drawing.Size(36, 13)
        Me.lblButtonImage.TabIndex = 10
        Me.lblButtonImage.Text = "Image"
        '
        'lblButtonHeight
        '
        Me.lblButtonHeight.AutoSize = True
        Me.lblButtonHeight.Location = New System.Drawing.Point(171, 48)
        Me.lblButtonHeight.Name = "lblButtonHeight"
        Me.lblButtonHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblButtonHeight.TabIndex = 8
        Me.lblButtonHeight.Text = "Height"
        '
        'lblButtonWidth
        '
        Me.lblButtonWidth.AutoSize = True
        Me.lblButtonWidth.Location = New System.Drawing.Point(171, 22)
        Me.lblButtonWidth.Name = "lblButtonWidth"
        Me.lblButtonWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblButtonWidth.TabIndex = 6
        Me.lblButtonWidth.Text = "Width"
        '
        'txtButtonWidth
        '
        Me.txtButtonWidth.Location = New System.Drawing.Point(215, 19)
        Me.txtButtonWidth.Name = "txtButtonWidth"
        Me.txtButtonWidth.Size = New System.Drawing.Size(50, 20)
        Me.txtButtonWidth.TabIndex = 7
        '
        'txtButtonHeight
        '
        Me.txtButtonHeight.Location = New System.Drawing.Point(215, 45)
        Me.txtButtonHeight.Name = "txtButtonHeight"
        Me.txtButtonHeight.Size = New System.Drawing.Size(50, 20)
        Me.txtButtonHeight.TabIndex = 9
        '
        'txtButtonX
        '
        Me.txtButtonX.Location = New System.Drawing.Point(79, 19)
        Me.txtButtonX.Name = "txtButtonX"
        Me.txtButtonX.Size = New System.Drawing.Size(50, 20)
        Me.txtButtonX.TabIndex = 2
        '
        'txtButtonY
        '
        Me.txtButtonY.Location = New System.Drawing.Point(79, 45)
        Me.txtButtonY.Name = "txtButtonY"
        Me.txtButtonY.Size = New System.Drawing.Size(50, 20)
        Me.txtButtonY.TabIndex = 4
        '
        'lblButtonSize
        '
        Me.lblButtonSize.AutoSize = True
        Me.lblButtonSize.Location = New System.Drawing.Point(135, 22)
        Me.lblButtonSize.Name = "lblButtonSize"
        Me.lblButtonSize.Size = New System.Drawing.Size(30, 13)
        Me.lblButtonSize.TabIndex = 5
        Me.lblButtonSize.Text = "Size:"
        '
        'lblButtonY
        '
        Me.lblButtonY.AutoSize = True
        Me.lblButtonY.Location = New System.Drawing.Point(59, 48)
        Me.lblButtonY.Name = "lblButtonY"
        Me.lblButtonY.Size = New System.Drawing.Size(14, 13)
        Me.lblButtonY.TabIndex = 3
        Me.lblButtonY.Text = "Y"
        '
        'lblButtonX
        '
        Me.lblButtonX.AutoSize = True
        Me.lblButtonX.Location = New System.Drawing.Point(59, 22)
        Me.lblButtonX.Name = "lblButtonX"
        Me.lblButtonX.Size = New System.Drawing.Size(14, 13)
        Me.lblButtonX.TabIndex = 1
        Me.lblButtonX.Text = "X"
        '
        'lblButtonPosition
        '
        Me.lblButtonPosition.AutoSize = True
        Me.lblButtonPosition.Location = New System.Drawing.Point(6, 22)
        Me.lblButtonPosition.Name = "lblButtonPosition"
        Me.lblButtonPosition.Size = New System.Drawing.Size(47, 13)
        Me.lblButtonPosition.TabIndex = 0
        Me.lblButtonPosition.Text = "Position:"
        '
        'grpGame
        '
        Me.grpGame.Controls.Add(Me.chkIsInstalled)
        Me.grpGame.Controls.Add(Me.txtGameSavedGameFileNameExpression)
        Me.grpGame.Controls.Add(Me.lblGameSavedGameFileNameExpression)
        Me.grpGame.Controls.Add(Me.btnGameSavedGamesPathBrowse)
        Me.grpGame.Controls.Add(Me.txtGameSavedGamesPath)
        Me.grpGame.Controls.Add(Me.lblGameSavedGamesPath)
        Me.grpGame.Controls.Add(Me.btnGameEXEPathBrowse)
        Me.grpGame.Controls.Add(Me.txtGameEXEPath)
        Me.grpGame.Controls.Add(Me.lblGameEXEPath)
        Me.grpGame.Controls.Add(Me.txtGameName)
        Me.grpGame.Controls.Add(Me.lblGameName)
        Me.grpGame.Controls.Add(Me.txtGameID)
        Me.grpGame.Controls.Add(Me.lblGameID)
        Me.grpGame.Location = New System.Drawing.Point(12, 12)
        Me.grpGame.Name = "grpGame"
        Me.grpGame.Size = New System.Drawing.Size(271, 219)
        Me.grpGame.TabIndex = 0
        Me.grpGame.TabStop = False
        Me.grpGame.Text = "Game Settings"
        '
        'chkIsInstalled
        '
        Me.chkIsInstalled.AutoSize = True
        Me.chkIsInstalled.Location = New System.Drawing.Point(6, 19)
        Me.chkIsInstalled.Name = "chkIsInstalled"
        Me.chkIsInstalled.Size = New System.Drawing.Size(76, 17)
        Me.chkIsInstalled.TabIndex = 12
        Me.chkIsInstalled.Text = "Is Installed"
        Me.chkIsInstalled.UseVisualStyleBackColor = True
        '
        'txtGameSavedGameFileNameExpression
        '
        Me.txtGameSavedGameFileNameExpression.Location = New System.Drawing.Point(65, 193)
        Me.txtGameSavedGameFileNameExpression.Name = "txtGameSavedGameFileNameExpression"
        Me.txtGameSavedGameFileNameExpression.Size = New System.Drawing.Size(200, 20)
        Me.txtGameSavedGameFileNameExpression.TabIndex = 11
        '
        'lblGameSavedGameFileNameExpression
        '
        Me.lblGameSavedGameFileNameExpression.AutoSize = True
        Me.lblGameSavedGameFileNameExpression.Location = New System.Drawing.Point(6, 177)
        Me.lblGameSavedGameFileNameExpression.Name = "lblGameSavedGameFileNameExpression"
        Me.lblGameSavedGameFileNameExpression.Size = New System.Drawing.Size(176, 13)
        Me.lblGameSavedGameFileNameExpression.TabIndex = 10
        Me.lblGameSavedGameFileNameExpression.Text = "Saved Game File Name Expression;"
        '
        'btnGameSavedGamesPathBrowse
        '
        Me.btnGameSavedGamesPathBrowse.Location = New System.Drawing.Point(241, 140)
        Me.btnGameSavedGamesPathBrowse.Name = "btnGameSavedGamesPathBrowse"
        Me.btnGameSavedGamesPathBrowse.Size = New System.Drawing.Size(24, 23)
        Me.btnGameSavedGamesPathBrowse.TabIndex = 9
        Me.btnGameSavedGamesPathBrowse.Text = "..."
        Me.btnGameSavedGamesPathBrowse.UseVisualStyleBackColor = True
        '
        'txtGameSavedGamesPath
        '
        Me.txtGameSavedGamesPath.Location = New System.Drawing.Point(65, 142)
        Me.txtGameSavedGamesPath.Name = "txtGameSavedGamesPath"
        Me.txtGameSavedGamesPath.Size = New System.Drawing.Size(170, 20)
        Me.txtGameSavedGamesPath.TabIndex = 8
        '
        'lblGameSavedGamesPath
        '
        Me.lblGameSavedGamesPath.AutoSize = True
        Me.lblGameSavedGamesPath.Location = New System.Drawing.Point(6, 126)
        Me.lblGameSavedGamesPath.Name = "lblGameSavedGamesPath"
        Me.lblGameSavedGamesPath.Size = New System.Drawing.Size(99, 13)
        Me.lblGameSavedGamesPath.TabIndex = 7
        Me.lblGameSavedGamesPath.Text = "Saved Games Path"
        '
        'btnGameEXEPathBrowse
        '
        Me.btnGameEXEPathBrowse.Location = New System.Drawing.Point(241, 92)
        Me.btnGameEXEPathBrowse.Name = "btnGameEXEPathBrowse"
        Me.btnGameEXEPathBrowse.Size = New System.Drawing.Size(24, 23)
        Me.btnGameEXEPathBrowse.TabIndex = 6
        Me.btnGameEXEPathBrowse.Text = "..."
        Me.btnGameEXEPathBrowse.UseVisualStyleBackColor = True
        '
        'txtGameEXEPath
        '
        Me.txtGameEXEPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtGameEXEPath.Location = New System.Drawing.Point(65, 94)
        Me.txtGameEXEPath.Name = "txtGameEXEPath"
        Me.txtGameEXEPath.Size = New System.Drawing.Size(170, 20)
        Me.txtGameEXEPath.TabIndex = 5
        '
        'lblGameEXEPath
        '
        Me.lblGameEXEPath.AutoSize = True
        Me.lblGameEXEPath.Location = New System.Drawing.Point(6, 97)
        Me.lblGameEXEPath.Name = "lblGameEXEPath"
        Me.lblGameEXEPath.Size = New System.Drawing.Size(53, 13)
        Me.lblGameEXEPath.TabIndex = 4
        Me.lblGameEXEPath.Text = "EXE Path"
        '
        'txtGameName
        '
        Me.txtGameName.Location = New System.Drawing.Point(65, 66)
        Me.txtGameName.Name = "txtGameName"
        Me.txtGameName.Size = New System.Drawing.Size(200, 20)
        Me.txtGameName.TabIndex = 3
        '
        'lblGameName
        '
        Me.lblGameName.AutoSize = True
        Me.lblGameName.Location = New System.Drawing.Point(6, 69)
        Me.lblGameName.Name = "lblGameName"
        Me.lblGameName.Size = New System.Drawing.Size(35, 13)
        Me.lblGameName.TabIndex = 2
        Me.lblGameName.Text = "Name"
        '
        'txtGameID
        '
        Me.txtGameID.BackColor = System.Drawing.SystemColors.Window
        Me.txtGameID.Location = New System.Drawing.Point(65, 42)
        Me.txtGameID.Name = "txtGameID"
        Me.txtGameID.Size = New System.Drawing.Size(200, 20)
        Me.txtGameID.TabIndex = 1
        '
        'lblGameID
        '
        Me.lblGameID.AutoSize = True
        Me.lblGameID.Location = New System.Drawing.Point(6, 45)
        Me.lblGameID.Name = "lblGameID"
        Me.lblGameID.Size = New System.Drawing.Size(18, 13)
        Me.lblGameID.TabIndex = 0
        Me.lblGameID.Text = "ID"
        '
        'grpBackup
        '
        Me.grpBackup.Controls.Add(Me.lblBackup)
        Me.grpBackup.Controls.Add(Me.chkBackupPreRun)
        Me.grpBackup.Controls.Add(Me.chkBackupDuringRun)
        Me.grpBackup.Controls.Add(Me.chkBackupPostRun)
        Me.grpBackup.Location = New System.Drawing.Point(12, 237)
        Me.grpBackup.Name = "grpBackup"
        Me.grpBackup.Size = New System.Drawing.Size(271, 55)
        Me.grpBackup.TabIndex = 1
        Me.grpBackup.TabStop = False
        Me.grpBackup.Text = "Backup Settings"
        '
        'lblBackup
        '
        Me.lblBackup.AutoSize = True
        Me.lblBackup.Location = New System.Drawing.Point(6, 16)
        Me.lblBackup.Name = "lblBackup"
        Me.lblBackup.Size = New System.Drawing.Size(74, 13)
        Me.lblBackup.TabIndex = 0
        Me.lblBackup.Text = "Do A Backup;"
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(208, 404)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCreateDesktopShortcut
        '
        Me.btnCreateDesktopShortcut.Location = New System.Drawing.Point(12, 404)
        Me.btnCreateDesktopShortcut.Name = "btnCreateDesktopShortcut"
        Me.btnCreateDesktopShortcut.Size = New System.Drawing.Size(105, 23)
        Me.btnCreateDesktopShortcut.TabIndex = 4
        Me.btnCreateDesktopShortcut.Text = "Desktop Shortcut"
        Me.btnCreateDesktopShortcut.UseVisualStyleBackColor = True
        '
        'frmGameSettings
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 439)
        Me.Controls.Add(Me.btnCreateDesktopShortcut)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpBackup)
        Me.Controls.Add(Me.grpGame)
        Me.Controls.Add(Me.grpButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGameSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Game Settings"
        Me.grpButton.ResumeLayout(False)
        Me.grpButton.PerformLayout()
        Me.grpGame.ResumeLayout(False)
        Me.grpGame.PerformLayout()
        Me.grpBackup.ResumeLayout(False)
        Me.grpBackup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkBackupPreRun As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackupDuringRun As System.Windows.Forms.CheckBox
    Friend WithEvents chkBackupPostRun As System.Windows.Forms.CheckBox
    Friend WithEvents grpButton As System.Windows.Forms.GroupBox
    Friend WithEvents btnButtonImageBrowse As System.Windows.Forms.Button
    Friend WithEvents txtButtonImagePath As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonImage As System.Windows.Forms.Label
    Friend WithEvents lblButtonHeight As System.Windows.Forms.Label
    Friend WithEvents lblButtonWidth As System.Windows.Forms.Label
    Friend WithEvents txtButtonWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtButtonHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtButtonX As System.Windows.Forms.TextBox
    Friend WithEvents txtButtonY As System.Windows.Forms.TextBox
    Friend WithEvents lblButtonSize As System.Windows.Forms.Label
    Friend WithEvents lblButtonY As System.Windows.Forms.Label
    Friend WithEvents lblButtonX As System.Windows.Forms.Label
    Friend WithEvents lblButtonPosition As System.Windows.Forms.Label
    Friend WithEvents grpGame As System.Windows.Forms.GroupBox
    Friend WithEvents txtGameSavedGameFileNameExpression As System.Windows.Forms.TextBox
    Friend WithEvents lblGameSavedGameFileNameExpression As System.Windows.Forms.Label
    Friend WithEvents btnGameSavedGamesPathBrowse As System.Windows.Forms.Button
    Friend WithEvents txtGameSavedGamesPath As System.Windows.Forms.TextBox
    Friend WithEvents lblGameSavedGamesPath As System.Windows.Forms.Label
    Friend WithEvents btnGameEXEPathBrowse As System.Windows.Forms.Button
    Friend WithEvents txtGameEXEPath As System.Windows.Forms.TextBox
    Friend WithEvents lblGameEXEPath As System.Windows.Forms.Label
    Friend WithEvents txtGameName As System.Windows.Forms.TextBox
    Friend WithEvents lblGameName As System.Windows.Forms.Label
    Friend WithEvents txtGameID As System.Windows.Forms.TextBox
    Friend WithEvents lblGameID As System.Windows.Forms.Label
    Friend WithEvents grpBackup As System.Windows.Forms.GroupBox
    Friend WithEvents lblBackup As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCreateDesktopShortcut As System.Windows.Forms.Button
    Friend WithEvents chkIsInstalled As System.Windows.Forms.CheckBox
End Class
