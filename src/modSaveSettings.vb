''' <summary>
''' Builds the text that LoadSettings parses and overwrites settings.dat in the startup folder. The
''' window line comes first, then one line per game in collection order, joined by CRLF with no
''' trailing newline. Fields are tab-separated in exactly the index order LoadSettings reads, so
''' adding a field means changing both modules. Booleans are written as their True or False text,
''' which CBool reads back, and the executable is saved as its full path.
''' </summary>
Module modSaveSettings

    Public Sub SaveSettings(ByRef objWindowSetting As clsWindowSettings, ByRef colGames As Collection)
        Dim strSaveText As String

        strSaveText = SaveWindowSettings(objWindowSetting)

        For i As Integer = 1 To colGames.Count
            strSaveText &= vbCrLf & SaveGameSettings(colGames(i))
        Next

        WriteToFile(Application.StartupPath & "\settings.dat", strSaveText)
    End Sub

    Private Function SaveGameSettings(ByRef objGameSettings As clsGameSettings) As String
        With objGameSettings
            SaveGameSettings = .IsInstalled & vbTab & .Key & vbTab & .Name & vbTab & .EXEFileInfo.FullName & _
                                vbTab & .SavedGamesPath & vbTab & .SavedGameFileNamePattern & vbTab & .BackupPreRun & vbTab & .BackupDuringRun & vbTab & .BackupPostRun & vbTab

            With .ButtonSettings
                SaveGameSettings &= .Location.X & vbTab & .Location.Y & vbTab & .Size.Width & vbTab & .Size.Height & vbTab & .BackgroundImage
            End With
        End With
    End Function

    Private Function SaveWindowSettings(ByRef objWindowSetting As clsWindowSettings) As String
        With objWindowSetting
            SaveWindowSettings = .Location.X & vbTab & .Location.Y & vbTab & .Size.Width & vbTab & .Size.Height & vbTab & .BackgroundImage & vbTab

            With .ButtonSettings
                SaveWindowSettings &= .Location.X & vbTab & .Location.Y & vbTab & .Size.Width & vbTab & .Size.Height & vbTab & .BackgroundImage
            End With
        End With
    End Function

End Module
