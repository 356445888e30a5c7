''' <summary>
''' Reads settings.dat from the startup folder: lines split on CRLF, fields on tabs. Line one holds
''' the window: fields 0-1 location (either empty gives Location Nothing), 2-3 size, 4 background
''' image, 5-8 button location and size, 9 button image. Each later line is one game: 0 installed
''' flag, 1 key (collection key, button-name suffix and Tag), 2 name, 3 executable, 4 saves folder,
''' 5 file-name regex, 6-8 pre, during and post backup flags, 9-12 button location and size, 13
''' button image. Paths pass through ReplacePathVariables, and a repeated key makes Collection.Add
''' throw.
''' </summary>
Module modLoadSettings

    Public Sub LoadSettings(ByRef objWindowSetting As clsWindowSettings, ByRef colGames As Collection)
        Dim strSettings() As String = Split(ReadEntireFile(Application.StartupPath & "\settings.dat"), vbCrLf)

        LoadWindowSettings(objWindowSetting, Split(strSettings(0), vbTab))
        For i As Integer = 1 To strSettings.GetUpperBound(0)
            LoadGameSettings(colGames, Split(strSettings(i), vbTab))
        Next
    End Sub

    Private Sub LoadGameSettings(ByRef colGames As Collection, ByVal strSettings() As String)
        colGames.Add(New clsGameSettings, strSettings(1))
        With colGames(strSettings(1))
            .IsInstalled = CBool(strSettings(0))
            .Key = strSettings(1)
            .Name = strSettings(2)
            .EXEFileInfo = New IO.FileInfo(ReplacePathVariables(strSettings(3)))
            .SavedGamesPath = ReplacePathVariables(strSettings(4))
            .SavedGameFileNamePattern = strSettings(5)
            .BackupPreRun = strSettings(6)
            .BackupDuringRun = strSettings(7)
            .BackupPostRun = strSettings(8)

            With .ButtonSettings
                .Name = "btnLaunch" & strSettings(1)
                .Location = New Point(CInt(strSettings(9)), CInt(strSettings(10)))
                .Size = New Size(CInt(strSettings(11)), CInt(strSettings(12)))
                .BackgroundImage = ReplacePathVariables(strSettings(13))
                .tag = strSettings(1)
            End With
        End With
    End Sub

    Private Sub LoadWindowSettings(ByRef objWindowSetting As clsWindowSettings, ByVal strSettings() As String)
        With objWindowSetting
            .BackgroundImage = ReplacePathVariables(strSettings(4))
            If strSettings(0) = Nothing Or strSettings(1) = Nothing Then
                .Location = Nothing
            Else
                .Location = New Point(CInt(strSettings(0)), CInt(strSettings(1)))
            End If
            .Size = New Size(CInt(strSettings(2)), CInt(strSettings(3)))
            With .ButtonSettings
                .BackgroundImage = ReplacePathVariables(strSettings(9))
                .Location = New Point(CInt(strSettings(5)), CInt(strSettings(6)))
                .Size = New Size(CInt(strSettings(7)), CInt(strSettings(8)))
            End With
        End With
    End Sub

End Module
