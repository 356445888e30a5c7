''' <summary>
''' Launch buttons are found again by Name, and a name lookup returns the first matching control, so
''' each game's button name must be unique and differ from "btnSettings".
''' </summary>
Public Class frmMain

    'Settings for the frmMain window
    Private objSettings As clsWindowSettings

    'Game settings to list all possible games
    Private colGames As Collection

    ''' <summary>
    ''' Initiallizes the window
    ''' </summary>
    ''' <param name="objWindowSettings">Settings containing information about the main window</param>
    ''' <param name="colGamesCollection">Collection of all game settings</param>
    ''' <remarks></remarks>
    Public Sub New(ByRef objWindowSettings As clsWindowSettings, ByRef colGamesCollection As Collection)

        'Initialize windows forms
        InitializeComponent()

        'Populate data
        objSettings = objWindowSettings

        'Remember all possible games
        colGames = colGamesCollection

        'Apply the settings to the current form
        ApplyFormSettings()

        'Create all launch buttons
        ApplyLaunchButtons()

    End Sub

    ''' <summary>
    ''' Applies all settings to the current window
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ApplyFormSettings()

        'Reading global settings
        With objSettings

            ' Set the background image; the one it replaces is disposed, which frees its file
            Dim objOldImage As Image = Me.BackgroundImage
            Me.BackgroundImage = Image.FromFile(.BackgroundImage)
            If objOldImage IsNot Nothing Then objOldImage.Dispose()

            ' Set the location and size of this form
            Me.Size = .Size
            ' A Point is a value type, so this compares with Point.Empty; a saved position of
            ' exactly (0, 0) is treated as unset and the window is centred.
            If .Location = Nothing Then
                ' StartPosition is read only when the form is first shown, so this has no visible
                ' effect when called again from ReloadSettings.
                Me.StartPosition = FormStartPosition.CenterScreen
            Else
                ' This position is honoured because the designer sets StartPosition to Manual.
                Me.Location = .Location
            End If

            'Reading button settings
            With .ButtonSettings

                ' Set the appearance settings, disposing the image it replaces
                objOldImage = btnSettings.BackgroundImage
                btnSettings.BackgroundImage = Image.FromFile(.BackgroundImage)
                If objOldImage IsNot Nothing Then objOldImage.Dispose()

                ' Set the location and size
                btnSettings.Location = .Location
                btnSettings.Size = .Size

                ' Appearance stuff
                btnSettings.BackgroundImageLayout = ImageLayout.Center
                btnSettings.UseVisualStyleBackColor = True

            End With

        End With
    End Sub

    ''' <summary>
    ''' Applies all launch buttons to the current window
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ApplyLaunchButtons()

        ' Each item is cast to clsGameSettings, so any other object in the collection throws
        ' InvalidCastException.
        Dim objGame As clsGameSettings

        'Loop through all available games
        For Each objGame In Me.colGames

            'Only add a button for installed games
            If objGame.IsInstalled Then
                AddLaunchButton(objGame.ButtonSettings)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Add a button to the window to launch a game
    ''' </summary>
    ''' <param name="objButtonSettings">Button settings containing the appearance</param>
    ''' <remarks></remarks>
    Private Sub AddLaunchButton(ByRef objButtonSettings As clsButtonSettings)

        ' Define the button
        Dim cbtGameLauncher As New Button

        ' Define the settings
        With cbtGameLauncher

            ' Set the name of this button common with the ID
            .Name = objButtonSettings.Name
            ' Image.FromFile throws if the file is missing or not an image, and keeps the file
            ' locked while the image is in use.
            .BackgroundImage = Image.FromFile(objButtonSettings.BackgroundImage)

            ' Set the location and size
            .Location = objButtonSettings.Location
            .Size = objButtonSettings.Size

            ' Assign the tag
            .Tag = objButtonSettings.Tag

            ' Appearance stuff
            .BackgroundImageLayout = ImageLayout.Center
            .UseVisualStyleBackColor = True

        End With

        ' Add the button to the controls of the form
        Me.Controls.Add(cbtGameLauncher)

        ' Attach the ButtonHandle event handler to the click event
        AddHandler Me.Controls(cbtGameLauncher.Name).Click, AddressOf ButtonHandle

    End Sub

    ''' <summary>
    ''' Opens the settings-window so user can modify the settings
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SettingsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSettings.Click

        ' Create a new form of the settings window
        Dim frmWindowSettings As New frmSettings(Me.objSettings, Me.colGames)

        ' Check if user clicked the OK button
        If frmWindowSettings.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then

            'Reload settings
            ReloadSettings()

            'Save settings
            Call SaveSettings(Me.objSettings, Me.colGames)

        End If

        'Free memory
        frmWindowSettings.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads all settings
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReloadSettings()

        'Reapply window settings
        ApplyFormSettings()

        ' Every game's button is removed, not only installed ones, so buttons of games that were
        ' uninstalled in the dialog also disappear. A name with no control gives Nothing, which
        ' Remove ignores and which is not disposed.
        Dim objGame As clsGameSettings

        'Remove all launch buttons
        For Each objGame In Me.colGames

            'Remove this button from the controls in the current window
            Dim objButton As Control = Me.Controls(objGame.ButtonSettings.Name)
            Me.Controls.Remove(objButton)

            ' Disposing frees the button's window handle, and its image's file
            If objButton IsNot Nothing Then
                objButton.BackgroundImage.Dispose()
                objButton.Dispose()
            End If

        Next objGame

        'Reapply all launch buttons
        ApplyLaunchButtons()

    End Sub

End Class
