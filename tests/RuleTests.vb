''' <summary>
''' The rules the jobs rest on: path placeholders, a centred window and the settings.dat layout.
''' </summary>
Public Class RuleTests
    Inherits clsSettingsFileTest

    <Fact>
    Public Sub PathVariablesExpandOnlyTheirLowerCaseTokens()
        ' Each lower-case token maps to its folder. The upper-case %APP_PATH% is left as it is, so
        ' matching is case-sensitive.
        Dim strExpected() As String = {Application.StartupPath,
                                       Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles),
                                       Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86),
                                       Environment.GetFolderPath(Environment.SpecialFolder.Personal),
                                       Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                       "%APP_PATH%"}

        ' Joining the tokens and the expected values with "|" checks every token, and their order,
        ' in one call.
        Assert.Equal(Join(strExpected, "|"), ReplacePathVariables("%app_path%|%program_files%|%program_files_x86%|%my_documents%|%local_app_data%|%APP_PATH%"))
    End Sub

    <Fact>
    Public Sub AnEmptyWindowXOrYCentresTheWindow()
        ' One line has an empty X and the other an empty Y, so either alone must centre the
        ' window.
        For Each strLine As String In {WindowLine("", "50"), WindowLine("100", "")}
            Dim objWindowSettings As New clsWindowSettings
            LoadFrom(objWindowSettings, New Collection, strLine)

            Using frmWindow As New frmMain(objWindowSettings, New Collection)
                Assert.Equal(FormStartPosition.CenterScreen, frmWindow.StartPosition)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub SavingWritesTheFieldsInTheOrderLoadingReadsThem()
        ' These values differ from the GameLine defaults, so a field written in the wrong place
        ' changes the output.
        Dim strOtherGame As String = Join(New String() {"False", "B", "Game B", strExePath, strImagePath, "^b$",
                                                        "False", "True", "True", "1", "2", "3", "4", strImagePath}, vbTab)
        Dim strLines() As String = {WindowLine(), GameLine("True", "A"), strOtherGame}
        Dim objWindowSettings As New clsWindowSettings
        Dim colGames As New Collection

        LoadFrom(objWindowSettings, colGames, strLines)
        SaveSettings(objWindowSettings, colGames)

        ' The text must match exactly, lines joined by vbCrLf, so saving adds no trailing line
        ' break.
        Assert.Equal(Join(strLines, vbCrLf), File.ReadAllText(strSettingsPath))
    End Sub

End Class
