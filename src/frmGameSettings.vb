''' <summary>
''' A dialog for editing a clsGameSettings object that the caller passes in. Load copies the
''' object's fields into the controls, and the save handler copies them back, so the caller sees the
''' changes only after a save that passes its checks. The browse buttons fill the path boxes. The
''' TextChanged handlers colour the executable and saved-games boxes pink while the path is missing
''' on disk and white once it exists. A separate button writes a desktop shortcut that launches this
''' application with the game's Key as its argument.
''' </summary>
Public Class frmGameSettings

    Private objGameSettings As clsGameSettings

    Public Sub New(ByRef objGame As clsGameSettings)
        InitializeComponent()
        ' The field refers to the caller's own object, not a copy, so the assignments in
        ' btnSave_Click reach the caller without any return value.
        objGameSettings = objGame
    End Sub

    Private Sub frmGameSettings_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With objGameSettings
            chkIsInstalled.Checked = .IsInstalled
            txtGameID.Text = .Key
            txtGameName.Text = .Name
            ' A game just added has no executable yet, and its box starts empty and pink.
            txtGameEXEPath.Text = .EXEFileInfo?.FullName
            ' Setting empty text on a box that is already empty raises no TextChanged, so this
            ' explicit check is still needed. File.Exists returns False for Nothing or an empty
            ' path, which makes a missing executable pink too.
            If Not IO.File.Exists(.EXEFileInfo?.FullName) Then txtGameEXEPath.BackColor = Color.LightPink
            ' Putting the caret at the end keeps the tail of a long path, usually the file name,
            ' in view. The same is done for the other path boxes.
            txtGameEXEPath.SelectionStart = txtGameEXEPath.TextLength
            txtGameSavedGamesPath.Text = .SavedGamesPath
            If Not IO.Directory.Exists(.SavedGamesPath) Then txtGameSavedGamesPath.BackColor = Color.LightPink
            txtGameSavedGamesPath.SelectionStart = txtGameSavedGamesPath.TextLength
            txtGameSavedGameFileNameExpression.Text = .SavedGameFileNamePattern
            txtGameSavedGameFileNameExpression.SelectionStart = txtGameSavedGameFileNameExpression.TextLength
            chkBackupPreRun.Checked = .BackupPreRun
            chkBackupDuringRun.Checked = .BackupDuringRun
            chkBackupPostRun.Checked = .BackupPostRun
            With .ButtonSettings
                ' The Integer coordinates and sizes are converted to text implicitly.
                ' btnSave_Click converts them back with CInt.
                txtButtonX.Text = .Location.X
                txtButtonY.Text = .Location.Y
                txtButtonWidth.Text = .Size.Width
                txtButtonHeight.Text = .Size.Height
                txtButtonImagePath.Text = .BackgroundImage
                txtButtonImagePath.SelectionStart = txtButtonImagePath.TextLength
            End With
        End With
    End Sub

    Private Sub btnGameEXEPathBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGameEXEPathBrowse.Click
        ' An empty result is treated as a cancelled browse, and the current path is kept.
        Dim Result As String = BrowseForFile(Me, "Executable Files|*.exe", GetFileFolder(txtGameEXEPath.Text))
        If Not Result = vbNullString Then
            txtGameEXEPath.Text = Result
            txtGameEXEPath.SelectionStart = txtGameEXEPath.TextLength
        End If
    End Sub

    Private Sub btnGameSavedGamesPathBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGameSavedGamesPathBrowse.Click
        Dim frmBrowse As New FolderBrowserDialog
        With frmBrowse
            ' The folder browser starts at the current text. A cancelled dialog leaves
            ' SelectedPath at that starting value, so the box gets the same text back, or is left
            ' alone if it was empty.
            .SelectedPath = txtGameSavedGamesPath.Text
            .ShowDialog(Me)
            If Not .SelectedPath = vbNullString Then
                txtGameSavedGamesPath.Text = .SelectedPath
            End If
        End With
        ' The dialog is not in a Using block, so it is disposed explicitly once its path has been
        ' read.
        frmBrowse.Dispose()
    End Sub

    Private Sub btnButtonImageBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnButtonImageBrowse.Click
        Dim Result As String = BrowseForFile(Me, "Supported Image Formats|*.bmp;*.gif;*.jpeg;*.jpg;*.png;*.tiff", GetFileFolder(txtButtonImagePath.Text))
        If Not Result = vbNullString Then
            txtButtonImagePath.Text = Result
            txtButtonImagePath.SelectionStart = txtButtonImagePath.TextLength
        End If
    End Sub

    Private Sub btnCreateDesktopShortcut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreateDesktopShortcut.Click
        Dim WshShell As New IWshRuntimeLibrary.WshShell
        ' The .lnk file goes on the current user's desktop and is named after the game's Name, so
        ' two games with the same Name share one shortcut file.
        Dim MyShortcut As IWshRuntimeLibrary.IWshShortcut = WshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & objGameSettings.Name & ".lnk")
        With MyShortcut
            '-- The shortcut will start this application...
            .TargetPath = Application.ExecutablePath
            .WindowStyle = 1   'Normal window
            .WorkingDirectory = Application.StartupPath
            .IconLocation = objGameSettings.EXEFileInfo.FullName & ", 0"  'First icon in IconPath
            ' The game's Key becomes the only command-line argument of the launched application.
            .Arguments = objGameSettings.Key
            .Save()
        End With
    End Sub

    ''' <summary>
    ''' btnSave has DialogResult OK in the designer, so the dialog closes with OK after this handler
    ''' writes every field back. An empty executable path, which FileInfo rejects, or a position or
    ''' size box that is not a number clears the result instead, and nothing is written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' Leaving DialogResult at None keeps the dialog open, so the user can correct the boxes
        ' and save again.
        If txtGameEXEPath.Text = "" Or Not CheckNumberBoxes(txtButtonX, txtButtonY, txtButtonWidth, txtButtonHeight) Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        With objGameSettings
            .IsInstalled = chkIsInstalled.Checked
            .Key = txtGameID.Text
            .Name = txtGameName.Text
            ' FileInfo does not require the file to exist, so a path still shown in pink is saved
            ' as typed.
            .EXEFileInfo = New IO.FileInfo(txtGameEXEPath.Text)
            .SavedGamesPath = txtGameSavedGamesPath.Text
            .SavedGameFileNamePattern = txtGameSavedGameFileNameExpression.Text
            .BackupPreRun = chkBackupPreRun.Checked
            .BackupDuringRun = chkBackupDuringRun.Checked
            .BackupPostRun = chkBackupPostRun.Checked
            With .ButtonSettings
                ' CInt rounds half to even, so "12.5" becomes 12 and "13.5" becomes 14.
                .Location = New Point(CInt(txtButtonX.Text), CInt(txtButtonY.Text))
                .Size = New Size(CInt(txtButtonWidth.Text), CInt(txtButtonHeight.Text))
                .BackgroundImage = txtButtonImagePath.Text
            End With
        End With
    End Sub

    Private Sub txtGameEXEPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGameEXEPath.TextChanged
        ' The colour updates on every keystroke or browse, so it always shows whether the current
        ' text names an existing file.
        If Not IO.File.Exists(txtGameEXEPath.Text) Then
            txtGameEXEPath.BackColor = Color.LightPink
        Else
            txtGameEXEPath.BackColor = Color.White
        End If
    End Sub

    Private Sub txtGameSavedGamesPath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtGameSavedGamesPath.TextChanged
        ' The same rule applies here, but it checks for an existing directory instead of a file.
        If Not IO.Directory.Exists(txtGameSavedGamesPath.Text) Then
            txtGameSavedGamesPath.BackColor = Color.LightPink
        Else
            txtGameSavedGamesPath.BackColor = Color.White
        End If
    End Sub

End Class
