Imports System.ComponentModel

Public Class frmSettings

    ' Golbal Declarations
    Private colGames As Collection
    Private objFormSettings As clsWindowSettings

    'BindingList for the listbox
    Private lstGamesList As New BindingList(Of clsListItem)

    ''' <summary>
    ''' Collection is a reference type, so adding and removing games acts on the caller's
    ''' collection, not a copy.
    ''' </summary>
    Public Sub New(ByRef objWindowSettings As clsWindowSettings, ByRef colGamesCollection As Collection)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'Copy Settings
        objFormSettings = objWindowSettings
        'Copy games
        colGames = colGamesCollection
    End Sub

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Update textboxes with settings
        With objFormSettings
            'Update window settings
            txtWindowX.Text = .Location.X
            txtWindowY.Text = .Location.Y
            txtWindowWidth.Text = .Size.Width
            txtWindowHeight.Text = .Size.Height
            txtWindowImagePath.Text = .BackgroundImage
            ' Moving the caret to the end keeps the file name visible when a long path overflows
            ' the box.
            txtWindowImagePath.SelectionStart = txtWindowImagePath.TextLength
            'Update settings button settings
            With .ButtonSettings
                txtSettingsButtonX.Text = .Location.X
                txtSettingsButtonY.Text = .Location.Y
                txtSettingsButtonWidth.Text = .Size.Width
                txtSettingsButtonHeight.Text = .Size.Height
                txtSettingsButtonImagePath.Text = .BackgroundImage
                txtSettingsButtonImagePath.SelectionStart = txtSettingsButtonImagePath.TextLength
            End With
        End With

        'Display additional stuff in listbox
        lstGames.DataSource = lstGamesList
        'lstgameslist contains clsListItems, so tell it which property to use as what
        lstGames.DisplayMember = "Text"
        lstGames.ValueMember = "Value"

        'Add games to the listbox
        Dim objTempGame As clsGameSettings
        For Each objTempGame In colGames
            ' Value carries the game's Key. Edit and delete look the game up in colGames by this
            ' value, so it must match how the game is stored there.
            lstGamesList.Add(New clsListItem(objTempGame.Name, objTempGame.Key))
        Next
    End Sub

    Private Sub btnWindowImageBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowImageBrowse.Click
        Dim strBackgroundImage As String = BrowseForFile(Me, "Supported Image Formats|*.bmp;*.gif;*.jpeg;*.jpg;*.png;*.tiff", GetFileFolder(txtWindowImagePath.Text))

        ' In VB, comparing to Nothing also matches an empty string, so a cancelled browse and an
        ' empty result both leave the box unchanged.
        If strBackgroundImage <> Nothing Then
            'If file selected - store selection in textbox
            txtWindowImagePath.Text = strBackgroundImage
            txtWindowImagePath.SelectionStart = txtWindowImagePath.TextLength
        End If
    End Sub

    Private Sub btnSettingsButtonImageBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettingsButtonImageBrowse.Click
        Dim strBackgroundImage As String = BrowseForFile(Me, "Supported Image Formats|*.bmp;*.gif;*.jpeg;*.jpg;*.png;*.tiff", GetFileFolder(txtSettingsButtonImagePath.Text))

        If strBackgroundImage <> Nothing Then
            'If file selected - store selection in textbox
            txtSettingsButtonImagePath.Text = strBackgroundImage
            txtSettingsButtonImagePath.SelectionStart = txtSettingsButtonImagePath.TextLength
        End If
    End Sub

    Private Sub lstGames_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstGames.DoubleClick
        ' A double-click behaves like pressing Edit, including the check for a selected item.
        btnEditGame_Click(sender, e)
    End Sub

    Private Sub btnAddGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGame.Click
        Dim objNewGame As New clsGameSettings

        'Create a frmGameSettings
        With New frmGameSettings(objNewGame)
            'Display
            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                'Add it to the collection under its key, as LoadGameSettings does, and name its button
                colGames.Add(objNewGame, objNewGame.Key)
                objNewGame.ButtonSettings.Name = "btnLaunch" & objNewGame.Key
                objNewGame.ButtonSettings.Tag = objNewGame.Key
                'Add it to the list control and the listbox
                lstGamesList.Add(New clsListItem(objNewGame.Name, objNewGame.Key))
            End If

            'Dispose of form
            .Dispose()
        End With
    End Sub

    Private Sub btnEditGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGame.Click

        'Don't let them edit without a selection
        If lstGames.SelectedItem Is Nothing Then Exit Sub

        'Create Temp game object, populate it with game from collection by listbox value
        'The temp game will keep it's own object reference, so the collection's reference won't get lost
        Dim objGame As clsGameSettings = colGames(lstGames.SelectedItem.Value)

        'Show frmGameSettings
        With New frmGameSettings(objGame)
            .ShowDialog(Me)

            'Dispose of form
            .Dispose()
        End With
    End Sub

    Private Sub btnDeleteGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteGame.Click
        'Don't let them delete without a selection
        If lstGames.SelectedItem Is Nothing Then Exit Sub

        'Ask if they really want it deleted
        If MsgBox("Do you really wish to delete " + lstGames.SelectedItem.Text + "?", vbQuestion + vbYesNo, "Delete?") = vbYes Then
            'Remove from collection
            colGames.Remove(lstGames.SelectedItem.Value)

            'Remove from list (and so, automatically, the listbox)
            lstGamesList.Remove(lstGames.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' btnSave has DialogResult OK, so the dialog closes with OK once this handler returns. All
    ''' edits to the settings happen here, none while typing. A position or size box that is not a
    ''' number clears the result instead, and nothing is written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not CheckNumberBoxes(txtWindowX, txtWindowY, txtWindowWidth, txtWindowHeight,
                                txtSettingsButtonX, txtSettingsButtonY, txtSettingsButtonWidth, txtSettingsButtonHeight) Then
            Me.DialogResult = Windows.Forms.DialogResult.None
            Exit Sub
        End If
        With objFormSettings
            'Save window settings
            .Location = New Point(txtWindowX.Text, txtWindowY.Text)
            .Size = New Size(txtWindowWidth.Text, txtWindowHeight.Text)
            .BackgroundImage = txtWindowImagePath.Text
            'Save settings button settings
            With .ButtonSettings
                .Location = New Point(txtSettingsButtonX.Text, txtSettingsButtonY.Text)
                .Size = New Size(txtSettingsButtonWidth.Text, txtSettingsButtonHeight.Text)
                .BackgroundImage = txtSettingsButtonImagePath.Text
            End With
        End With
    End Sub
End Class
