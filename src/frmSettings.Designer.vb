<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.grpWindow = New System.Windows.Forms.GroupBox()
        Me.btnWindowImageBrowse = New System.Windows.Forms.Button()
        Me.txtWindowImagePath = New System.Windows.Forms.TextBox()
        Me.lblWindowImage = New System.Windows.Forms.Label()
        Me.lblWindowHeight = New System.Windows.Forms.Label()
        Me.lblWindowWidth = New System.Windows.Forms.Label()
        Me.txtWindowWidth = New System.Windows.Forms.TextBox()
        Me.txtWindowHeight = New System.Windows.Forms.TextBox()
        Me.txtWindowY = New System.Windows.Forms.TextBox()
        Me.txtWindowX = New System.Windows.Forms.TextBox()
        Me.lblWindowSize = New System.Windows.Forms.Label()
        Me.lblWindowY = New System.Windows.Forms.Label()
        Me.lblWindowX = New System.Windows.Forms.Label()
        Me.lblWindowPosition = New System.Windows.Forms.Label()
        Me.grpSettingsButton = New System.Windows.Forms.GroupBox()
        Me.btnSettingsButtonImageBrowse = New System.Windows.Forms.Button()
        Me.txtSettingsButtonImagePath = New System.Windows.Forms.TextBox()
        Me.lblSettingsButtonImage = New System.Windows.Forms.Label()
        Me.lblSettingsButtonHeight = New System.Windows.Forms.Label()
        Me.lblSettingsButtonWidth = New System.Windows.Forms.Label()
        Me.txtSettingsButtonWidth = New System.Windows.Forms.TextBox()
        Me.txtSettingsButtonHeight = New System.Windows.Forms.TextBox()
        Me.txtSettingsButtonX = New System.Windows.Forms.TextBox()
        Me.txtSettingsButtonY = New System.Windows.Forms.TextBox()
        Me.lblSettingsButtonSize = New System.Windows.Forms.Label()
        Me.lblSettingsButtonY = New System.Windows.Forms.Label()
        Me.lblSettingsButtonX = New System.Windows.Forms.Label()
        Me.lblSettingsButtonPosition = New System.Windows.Forms.Label()
        Me.grpGames = New System.Windows.Forms.GroupBox()
        Me.btnDeleteGame = New System.Windows.Forms.Button()
        Me.btnEditGame = New System.Windows.Forms.Button()
        Me.btnAddGame = New System.Windows.Forms.Button()
        Me.lstGames = New System.Windows.Forms.ListBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpWindow.SuspendLayout()
        Me.grpSettingsButton.SuspendLayout()
        Me.grpGames.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpWindow
        '
        Me.grpWindow.Controls.Add(Me.btnWindowImageBrowse)
        Me.grpWindow.Controls.Add(Me.txtWindowImagePath)
        Me.grpWindow.Controls.Add(Me.lblWindowImage)
        Me.grpWindow.Controls.Add(Me.lblWindowHeight)
        Me.grpWindow.Controls.Add(Me.lblWindowWidth)
        Me.grpWindow.Controls.Add(Me.txtWindowWidth)
        Me.grpWindow.Controls.Add(Me.txtWindowHeight)
        Me.grpWindow.Controls.Add(Me.txtWindowY)
        Me.grpWindow.Controls.Add(Me.txtWindowX)
        Me.grpWindow.Controls.Add(Me.lblWindowSize)
        Me.grpWindow.Controls.Add(Me.lblWindowY)
        Me.grpWindow.Controls.Add(Me.lblWindowX)
        Me.grpWindow.Controls.Add(Me.lblWindowPosition)
        Me.grpWindow.Location = New System.Drawing.Point(12, 12)
        Me.grpWindow.Name = "grpWindow"
        Me.grpWindow.Size = New System.Drawing.Size(271, 100)
        Me.grpWindow.TabIndex = 0
        Me.grpWindow.TabStop = False
        Me.grpWindow.Text = "Window"
        '
        'btnWindowImageBrowse
        '
        Me.btnWindowImageBrowse.Location = New System.Drawing.Point(241, 71)
        Me.btnWindowImageBrowse.Name = "btnWindowImageBrowse"
        Me.btnWindowImageBrowse.Size = New System.Drawing.Size(24, 23)
        Me.btnWindowImageBrowse.TabIndex = 12
        Me.btnWindowImageBrowse.Text = "..."
        Me.btnWindowImageBrowse.UseVisualStyleBackColor = True
        '
        'txtWindowImagePath
        '
        Me.txtWindowImagePath.Location = New System.Drawing.Point(62, 73)
        Me.txtWindowImagePath.Name = "txtWindowImagePath"
        Me.txtWindowImagePath.ReadOnly = True
        Me.txtWindowImagePath.Size = New System.Drawing.Size(173, 20)
        Me.txtWindowImagePath.TabIndex = 11
        '
        'lblWindowImage
        '
        Me.lblWindowImage.AutoSize = True
        Me.lblWindowImage.Location = New System.Drawing.Point(6, 74)
        Me.lblWindowImage.Name = "lblWindowImage"
        Me.lblWindowImage.Size = New System.Drawing.Size(36, 13)
        Me.lblWindowImage.TabIndex = 10
        Me.lblWindowImage.Text = "Image"
        '
        'lblWindowHeight
        '
        Me.lblWindowHeight.AutoSize = True
        Me.lblWindowHeight.Location = New System.Drawing.Point(171, 48)
        Me.lblWindowHeight.Name = "lblWindowHeight"
        Me.lblWindowHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblWindowHeight.TabIndex = 8
        Me.lblWindowHeight.Text = "Height"
        '
        'lblWindowWidth
        '
        Me.lblWindowWidth.AutoSize = True
        Me.lblWindowWidth.Location = New System.Drawing.Point(171, 22)
        Me.lblWindowWidth.Name = "lblWindowWidth"
        Me.lblWindowWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblWindowWidth.TabIndex = 6
        Me.lblWindowWidth.Text = "Width"
        '
        'txtWindowWidth
        '
        Me.txtWindowWidth.Location = New System.Drawing.Point(215, 19)
        Me.txtWindowWidth.Name = "txtWindowWidth"
        Me.txtWindowWidth.Size = New System.Drawing.Size(50, 20)
        Me.txtWindowWidth.TabIndex = 7
        '
        'txtWindowHeight
        '
        Me.txtWindowHeight.Location = New System.Drawing.Point(215, 45)
        Me.txtWindowHeight.Name = "txtWindowHeight"
        Me.txtWindowHeight.Size = New System.Drawing.Size(50, 20)
        Me.txtWindowHeight.TabIndex = 9
        '
        'txtWindowY
        '
        Me.txtWindowY.Location = New System.Drawing.Point(79, 45)
        Me.txtWindowY.Name = "txtWindowY"
        Me.txtWindowY.Size = New System.Drawing.Size(50, 20)
        Me.txtWindowY.TabIndex = 4
        '
        'txtWindowX
        '
        Me.txtWindowX.Location = New System.Drawing.Point(79, 19)
        Me.txtWindowX.Name = "txtWindowX"
        Me.txtWindowX.Size = New System.Drawing.Size(50, 20)
        Me.txtWindowX.TabIndex = 2
        '
        'lblWindowSize
        '
        Me.lblWindowSize.AutoSize = True
        Me.lblWindowSize.Location = New System.Drawing.Point(135, 22)
        Me.lblWindowSize.Name = "lblWindowSize"
        Me.lblWindowSize.Size = New System.Drawing.Size(30, 13)
        Me.lblWindowSize.TabIndex = 5
        Me.lblWindowSize.Text = "Size:"
        '
        'lblWindowY
        '
        Me.lblWindowY.AutoSize = True
        Me.lblWindowY.Location = New System.Drawing.Point(59, 48)
        Me.lblWindowY.Name = "lblWindowY"
        Me.lblWindowY.Size = New System.Drawing.Size(14, 13)
        Me.lblWindowY.TabIndex = 3
        Me.lblWindowY.Text = "Y"
        '
        'lblWindowX
        '
        Me.lblWindowX.AutoSize = True
        Me.lblWindowX.Location = New System.Drawing.Point(59, 22)
        Me.lblWindowX.Name = "lblWindowX"
        Me.lblWindowX.Size = New System.Drawing.Size(14, 13)
        Me.lblWindowX.TabIndex = 1
        Me.lblWindowX.Text = "X"
        '
        'lblWindowPosition
        '
        Me.lblWindowPosition.AutoSize = True
        Me.lblWindowPosition.Location = New System.Drawing.Point(6, 22)
        Me.lblWindowPosition.Name = "lblWindowPosition"
        Me.lblWindowPosition.Size = New System.Drawing.Size(47, 13)
        Me.lblWindowPosition.TabIndex = 0
        Me.lblWindowPosition.Text = "Position:"
        '
        'grpSettingsButton
        '
        Me.grpSettingsButton.Controls.Add(Me.btnSettingsButtonImageBrowse)
        Me.grpSettingsButton.Controls.Add(Me.txtSettingsButtonImagePath)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonImage)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonHeight)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonWidth)
        Me.grpSettingsButton.Controls.Add(Me.txtSettingsButtonWidth)
        Me.grpSettingsButton.Controls.Add(Me.txtSettingsButtonHeight)
        Me.grpSettingsButton.Controls.Add(Me.txtSettingsButtonX)
        Me.grpSettingsButton.Controls.Add(Me.txtSettingsButtonY)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonSize)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonY)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonX)
        Me.grpSettingsButton.Controls.Add(Me.lblSettingsButtonPosition)
        Me.grpSettingsButton.Location = New System.Drawing.Point(12, 118)
        Me.grpSettingsButton.Name = "grpSettingsButton"
        Me.grpSettingsButton.Size = New System.Drawing.Size(271, 100)
        Me.grpSettingsButton.TabIndex = 1
        Me.grpSettingsButton.TabStop = False
        Me.grpSettingsButton.Text = "Settings Button"
        '
        'btnSettingsButtonImageBrowse
        '
        Me.btnSettingsButtonImageBrowse.Location = New System.Drawing.Point(241, 71)
        Me.btnSettingsButtonImageBrowse.Name = "btnSettingsButtonImageBrowse"
        Me.btnSettingsButtonImageBrowse.Size = New System.Drawing.Size(24, 23)
        Me.btnSettingsButtonImageBrowse.TabIndex = 12
        Me.btnSettingsButtonImageBrowse.Text = "..."
        Me.btnSettingsButtonImageBrowse.UseVisualStyleBackColor = True
        '
        'txtSettingsButtonImagePath
        '
        Me.txtSettingsButtonImagePath.Location = New System.Drawing.Point(62, 73)
        Me.txtSettingsButtonImagePath.Name = "txtSettingsButtonImagePath"
        Me.txtSettingsButtonImagePath.ReadOnly = True
        Me.txtSettingsButtonImagePath.Size = New System.Drawing.Size(173, 20)
        Me.txtSettingsButtonImagePath.TabIndex = 11
        '
        'lblSettingsButtonImage
        '
        Me.lblSettingsButtonImage.AutoSize = True
        Me.lblSettingsButtonImage.Location = New System.Drawing.Point(6, 74)
        Me.lblSettingsButtonImage.Name = "lblSettingsButtonImage"
        Me.lblSettingsButtonImage.Size = New System.Drawing.Size(36, 13)
        Me.lblSettingsButtonImage.TabIndex = 10
        Me.lblSettingsButtonImage.Text = "Image"
        '
        'lblSettingsButtonHeight
        '
        Me.lblSettingsButtonHeight.AutoSize = True
        Me.lblSettingsButtonHeight.Location = New System.Drawing.Point(171, 48)
        Me.lblSettingsButtonHeight.Name = "lblSettingsButtonHeight"
        Me.lblSettingsButtonHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblSettingsButtonHeight.TabIndex = 8
        Me.lblSettingsButtonHeight.Text = "Height"
        '
        'lblSettingsButtonWidth
        '
        Me.lblSettingsButtonWidth.AutoSize = True
        Me.lblSettingsButtonWidth.Location = New System.Drawing.Point(171, 22)
        Me.lblSettingsButtonWidth.Name = "lblSettingsButtonWidth"
        Me.lblSettingsButtonWidth.Size = New System.Drawing.Size(35, 13)
        Me.lblSettingsButtonWidth.TabIndex = 6
        Me.lblSettingsButtonWidth.Text = "Width"
        '
        'txtSettingsButtonWidth
        '
        Me.txtSettingsButtonWidth.Location = New System.Drawing.Point(215, 19)
        Me.txtSettingsButtonWidth.Name = "txtSettingsButtonWidth"
        Me.txtSettingsButtonWidth.Size = New System.Drawing.Size(50, 20)
        Me.txtSettingsButtonWidth.TabIndex = 7
        '
        'txtSettingsButtonHeight
        '
        Me.txtSettingsButtonHeight.Location = New System.Drawing.Point(215, 45)
        Me.txtSettingsButtonHeight.Name = "txtSettingsButtonHeight"
        Me.txtSettingsButtonHeight.Size = New System.Drawing.Size(50, 20)
        Me.txtSettingsButtonHeight.TabIndex = 9
        '
        'txtSettingsButtonX
        '
        Me.txtSettingsButtonX.Location = New System.Drawing.Point(79, 19)
        Me.txtSettingsButtonX.Name = "txtSettingsButtonX"
        Me.txtSettingsButtonX.Size = New System.Drawing.Size(50, 20)
        Me.txtSettingsButtonX.TabIndex = 2
        '
        'txtSettingsButtonY
        '
        Me.txtSettingsButtonY.Location = New System.Drawing.Point(79, 45)
        Me.txtSettingsButtonY.Name = "txtSettingsButtonY"
        Me.txtSettingsButtonY.Size = New System.Drawing.Size(50, 20)
        Me.txtSettingsButtonY.TabIndex = 4
        '
        'lblSettingsButtonSize
        '
        Me.lblSettingsButtonSize.AutoSize = True
        Me.lblSettingsButtonSize.Location = New System.Drawing.Point(135, 22)
        Me.lblSettingsButtonSize.Name = "lblSettingsButtonSize"
        Me.lblSettingsButtonSize.Size = New System.Drawing.Size(30, 13)
        Me.lblSettingsButtonSize.TabIndex = 5
        Me.lblSettingsButtonSize.Text = "Size:"
        '
        'lblSettingsButtonY
        '
        Me.lblSettingsButtonY.AutoSize = True
        Me.lblSettingsButtonY.Location = New System.Drawing.Point(59, 48)
        Me.lblSettingsButtonY.Name = "lblSettingsButtonY"
        Me.lblSettingsButtonY.Size = New System.Drawing.Size(14, 13)
        Me.lblSettingsButtonY.TabIndex = 3
        Me.lblSettingsButtonY.Text = "Y"
        '
        'lblSettingsButtonX
        '
        Me.lblSettingsButtonX.AutoSize = True
        Me.lblSettingsButtonX.Location = New System.Drawing.Point(59, 22)
        Me.lblSettingsButtonX.Name = "lblSettingsButtonX"
        Me.lblSettingsButtonX.Size = New System.Drawing.Size(14, 13)
        Me.lblSettingsButtonX.TabIndex = 1
        Me.lblSettingsButtonX.Text = "X"
        '
        'lblSettingsButtonPosition
        '
        Me.lblSettingsButtonPosition.AutoSize = True
        Me.lblSettingsButtonPosition.Location = New System.Drawing.Point(6, 22)
        Me.lblSettingsButtonPosition.Name = "lblSettingsButtonPosition"
        Me.lblSettingsButtonPosition.Size = New System.Drawing.Size(47, 13)
        Me.lblSettingsButtonPosition.TabIndex = 0
        Me.lblSettingsButtonPosition.Text = "Position:"
        '
        'grpGames
        '
        Me.grpGames.Controls.Add(Me.btnDeleteGame)
        Me.grpGames.Controls.Add(Me.btnEditGame)
        Me.grpGames.Controls.Add(Me.btnAddGame)
        Me.grpGames.Controls.Add(Me.lstGames)
        Me.grpGames.Location = New System.Drawing.Point(12, 224)
        Me.grpGames.Name = "grpGames"
        Me.grpGames.Size = New System.Drawing.Size(271, 149)
        Me.grpGames.TabIndex = 2
        Me.grpGames.TabStop = False
        Me.grpGames.Text = "Games"
        '
        'btnDeleteGame
        '
        Me.btnDeleteGame.Location = New System.Drawing.Point(94, 120)
        Me.btnDeleteGame.Name = "btnDeleteGame"
        Me.btnDeleteGame.Size = New System.Drawing.Size(82, 23)
        Me.btnDeleteGame.TabIndex = 3
        Me.btnDeleteGame.Text = "Delete"
        Me.btnDeleteGame.UseVisualStyleBackColor = True
        Me.btnDeleteGame.Visible = False
        '
        'btnEditGame
        '
        Me.btnEditGame.Location = New System.Drawing.Point(182, 120)
        Me.btnEditGame.Name = "btnEditGame"
        Me.btnEditGame.Size = New System.Drawing.Size(83, 23)
        Me.btnEditGame.TabIndex = 2
        Me.btnEditGame.Text = "Edit"
        Me.btnEditGame.UseVisualStyleBackColor = True
        '
        'btnAddGame
        '
        Me.btnAddGame.Location = New System.Drawing.Point(6, 120)
        Me.btnAddGame.Name = "btnAddGame"
        Me.btnAddGame.Size = New System.Drawing.Size(82, 23)
        Me.btnAddGame.TabIndex = 1
        Me.btnAddGame.Text = "Add"
        Me.btnAddGame.UseVisualStyleBackColor = True
        Me.btnAddGame.Visible = False
        '
        'lstGames
        '
        Me.lstGames.FormattingEnabled = True
        Me.lstGames.Location = New System.Drawing.Point(6, 19)
        Me.lstGames.Name = "lstGames"
        Me.lstGames.Size = New System.Drawing.Size(259, 95)
        Me.lstGames.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.Location = New System.Drawing.Point(208, 379)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 414)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpGames)
        Me.Controls.Add(Me.grpSettingsButton)
        Me.Controls.Add(Me.grpWindow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.grpWindow.ResumeLayout(False)
        Me.grpWindow.PerformLayout()
        Me.grpSettingsButton.ResumeLayout(False)
        Me.grpSettingsButton.PerformLayout()
        Me.grpGames.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpWindow As System.Windows.Forms.GroupBox
    Friend WithEvents btnWindowImageBrowse As System.Windows.Forms.Button
    Friend WithEvents txtWindowImagePath As System.Windows.Forms.TextBox
    Friend WithEvents lblWindowImage As System.Windows.Forms.Label
    Friend WithEvents lblWindowHeight As System.Windows.Forms.Label
    Friend WithEvents lblWindowWidth As System.Windows.Forms.Label
    Friend WithEvents txtWindowWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowY As System.Windows.Forms.TextBox
    Friend WithEvents txtWindowX As System.Windows.Forms.TextBox
    Friend WithEvents lblWindowSize As System.Windows.Forms.Label
    Friend WithEvents lblWindowY As System.Windows.Forms.Label
    Friend WithEvents lblWindowX As System.Windows.Forms.Label
    Friend WithEvents lblWindowPosition As System.Windows.Forms.Label
    Friend WithEvents grpSettingsButton As System.Windows.Forms.GroupBox
    Friend WithEvents btnSettingsButtonImageBrowse As System.Windows.Forms.Button
    Friend WithEvents txtSettingsButtonImagePath As System.Windows.Forms.TextBox
    Friend WithEvents lblSettingsButtonImage As System.Windows.Forms.Label
    Friend WithEvents lblSettingsButtonHeight As System.Windows.Forms.Label
    Friend WithEvents lblSettingsButtonWidth As System.Windows.Forms.Label
    Friend WithEvents txtSettingsButtonWidth As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsButtonHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsButtonX As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsButtonY As System.Windows.Forms.TextBox
    Friend WithEvents lblSettingsButtonSize As System.Windows.Forms.Label
    Friend WithEvents lblSettingsButtonY As System.Windows.Forms.Label
    Friend WithEvents lblSettingsButtonX As System.Windows.Forms.Label
    Friend WithEvents lblSettingsButtonPosition As System.Windows.Forms.Label
    Friend WithEvents grpGames As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteGame As System.Windows.Forms.Button
    Friend WithEvents btnEditGame As System.Windows.Forms.Button
    Friend WithEvents btnAddGame As System.Windows.Forms.Button
    Friend WithEvents lstGames As System.Windows.Forms.ListBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
