Imports System.IO.Compression

''' <summary>
''' One test for each job of the launcher.
''' </summary>
Public Class JobTests
    Inherits clsSettingsFileTest

    ''' <summary>
    ''' The launcher's output folder, built beside this test's: bin\Configuration\net48
    ''' </summary>
    Private Function LauncherFolder() As String
        Dim objTestFolder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' The test host runs from tests\bin\<Configuration>\net48, so four Parent steps reach the
        ' folder that holds both tests and src, and Parent.Name is the configuration; from
        ' tests\bin\Debug\net48 this gives src\bin\Debug\net48.
        Return Path.Combine(objTestFolder.Parent.Parent.Parent.Parent.FullName, "src", "bin", objTestFolder.Parent.Name, "net48")
    End Function

    ''' <summary>
    ''' Copies a folder with all it holds
    ''' </summary>
    Private Sub CopyFolder(ByVal strFrom As String, ByVal strTo As String)
        ' CreateDirectory comes first so each copy has a target folder. File.Copy is called
        ' without overwrite, so the target must not already hold these files.
        Directory.CreateDirectory(strTo)
        For Each strFile As String In Directory.GetFiles(strFrom)
            File.Copy(strFile, Path.Combine(strTo, Path.GetFileName(strFile)))
        Next
        ' Each subfolder is copied by the same routine, so the whole tree keeps its shape below
        ' strTo.
        For Each strFolder As String In Directory.GetDirectories(strFrom)
            CopyFolder(strFolder, Path.Combine(strTo, Path.GetFileName(strFolder)))
        Next
    End Sub

    <Fact>
    Public Sub StartByKeyRunsTheGameAndBacksUpItsSave()
        ' A new random folder under the temp path keeps this run apart from every other run and
        ' from the build output.
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        CopyFolder(LauncherFolder(), strFolder)
        ' StandInGame counts its runs in its save file. Deleting any saves carried over with the
        ' copy restarts the count, so the backup must hold "1".
        If Directory.Exists(Path.Combine(strFolder, "game", "saves")) Then Directory.Delete(Path.Combine(strFolder, "game", "saves"), True)

        ' The launcher runs through mono with the game key as its only argument, from the copied
        ' folder. UseShellExecute is off, so mono is started directly.
        Dim objProcess As Process = Process.Start(New ProcessStartInfo("mono", "GrandTheftAutoBackup.exe StandInGame") With {.WorkingDirectory = strFolder, .UseShellExecute = False})
        ' WaitForExit returns False if the launcher is still running after 60 seconds, so the test
        ' fails instead of hanging.
        Assert.True(objProcess.WaitForExit(60000))
        Assert.Equal(0, objProcess.ExitCode)

        ' The game writes "1" only when it runs, so finding "1" in backups\child shows that a
        ' backup was taken after the game ran.
        Assert.Equal("1", File.ReadAllText(Path.Combine(strFolder, "game", "saves", "backups", "child", "slot1.sav")))
        Directory.Delete(strFolder, True)
    End Sub

    <Fact>
    Public Sub MainWindowHoldsALaunchButtonPerInstalledGame()
        Dim objWindowSettings As New clsWindowSettings
        Dim colGames As New Collection
        ' Game A is installed and game B is not. Only A should get a button.
        LoadFrom(objWindowSettings, colGames, WindowLine(), GameLine("True", "A"), GameLine("False", "B"))

        Using frmWindow As New frmMain(objWindowSettings, colGames)
            ' Controls looks a control up by its Name, which for launch buttons is "btnLaunch"
            ' followed by the game key.
            Dim btnLaunch As Control = frmWindow.Controls("btnLaunchA")
            Assert.Equal("A", btnLaunch.Tag)
            ' 12, 12, 120 and 60 are the button fields written by GameLine.
            Assert.Equal(New Point(12, 12), btnLaunch.Location)
            Assert.Equal(New Size(120, 60), btnLaunch.Size)
            ' The Controls indexer returns Nothing for an unknown name, so the uninstalled game
            ' has no button at all.
            Assert.Null(frmWindow.Controls("btnLaunchB"))
            ' The settings button takes the last fields of WindowLine: (10, 220), 80 x 25.
            Assert.Equal(New Point(10, 220), frmWindow.btnSettings.Location)
            Assert.Equal(New Size(80, 25), frmWindow.btnSettings.Size)
        End Using
    End Sub

    <Fact>
    Public Sub LaunchButtonInTheWindowRunsTheGameAndBacksUpItsSave()
        Dim strGameFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim strGameExe As String = Path.Combine(strGameFolder, "StandInGame.exe")
        Directory.CreateDirectory(strGameFolder)
        ' The game program built into the launcher's game folder is copied, so its saves folder is
        ' made under the temp folder.
        File.Copy(Path.Combine(LauncherFolder(), "game", "StandInGame.exe"), strGameExe)
        ' settings.dat is written directly rather than through LoadFrom, because Main loads the
        ' settings itself.
        File.WriteAllText(strSettingsPath, WindowLine() & vbCrLf & GameLine("True", "A", strGameExe, Path.Combine(strGameFolder, "saves")))

        ' Once the window is up, click the game's launch button, then close the window
        WhenModal(Of frmMain)(Sub(frmWindow)
                                  DirectCast(frmWindow.Controls("btnLaunchA"), Button).PerformClick()
                                  frmWindow.Close()
                              End Sub)
        ' The action above is registered before Main. It can only run from the message loop while
        ' the window is open, and Main returns only after that action closes the window.
        modMain.Main()

        Assert.Equal("1", File.ReadAllText(Path.Combine(strGameFolder, "saves", "backups", "child", "slot1.sav")))
        Directory.Delete(strGameFolder, True)
    End Sub

    <Fact>
    Public Sub BackupRotatesChildParentGrandparentAndArchive()
        Dim strSaves As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim strBackups As String = Path.Combine(strSaves, "backups")
        ' The pattern accepts slot1.sav but not notes.txt, so the second file checks the filter.
        Dim objGame As New clsGameSettings With {.SavedGamesPath = strSaves, .SavedGameFileNamePattern = "^slot\d+\.sav$"}
        Directory.CreateDirectory(strSaves)
        File.WriteAllText(Path.Combine(strSaves, "notes.txt"), "not a save")

        File.WriteAllText(Path.Combine(strSaves, "slot1.sav"), "first")
        ' The first backup fills child with the save and a .dat file beside it.
        DoBackup(objGame)
        Assert.Equal("first", File.ReadAllText(Path.Combine(strBackups, "child", "slot1.sav")))
        ' The .dat file's tab-separated fields are used later to name the archive.
        Assert.True(File.Exists(Path.Combine(strBackups, "child", "slot1.sav.dat")))
        Assert.False(File.Exists(Path.Combine(strBackups, "child", "notes.txt")))

        ' The save has not changed since the last backup, so nothing moves to parent. Assert.Empty
        ' also needs the parent folder to exist.
        DoBackup(objGame)
        Assert.Empty(Directory.GetFiles(Path.Combine(strBackups, "parent")))

        File.WriteAllText(Path.Combine(strSaves, "slot1.sav"), "second")
        ' Each backup after a change moves child to parent and parent to grandparent. After
        ' "second" and "third", the chain is third, second, first.
        DoBackup(objGame)
        File.WriteAllText(Path.Combine(strSaves, "slot1.sav"), "third")
        DoBackup(objGame)
        Assert.Equal("third", File.ReadAllText(Path.Combine(strBackups, "child", "slot1.sav")))
        Assert.Equal("second", File.ReadAllText(Path.Combine(strBackups, "parent", "slot1.sav")))
        Assert.Equal("first", File.ReadAllText(Path.Combine(strBackups, "grandparent", "slot1.sav")))

        ' This holds the .dat fields of "first" while it is still in grandparent, before the next
        ' backup moves it on.
        Dim strDate() As String = Split(File.ReadAllText(Path.Combine(strBackups, "grandparent", "slot1.sav.dat")), vbTab)
        File.WriteAllText(Path.Combine(strSaves, "slot1.sav"), "fourth")
        ' A fourth change pushes "first" out of grandparent. The chain becomes fourth, third,
        ' second, and "first" goes to the archive.
        DoBackup(objGame)
        Assert.Equal("second", File.ReadAllText(Path.Combine(strBackups, "grandparent", "slot1.sav")))
        ' Assert.Single fails on zero or several files and returns the one file's path.
        Dim strArchive As String = Assert.Single(Directory.GetFiles(Path.Combine(strBackups, "archive")))
        ' The archive name is the save name, then the .dat file's second and third fields, then
        ' .gz.
        Assert.Equal("slot1.sav " & strDate(1) & " " & strDate(2) & ".gz", Path.GetFileName(strArchive))
        ' The archive is gzip, so reading through a decompressing stream must give back the first
        ' save's text.
        Using objReader As New StreamReader(New GZipStream(File.OpenRead(strArchive), CompressionMode.Decompress))
            Assert.Equal("first", objReader.ReadToEnd())
        End Using
        Directory.Delete(strSaves, True)
    End Sub

    <Fact>
    Public Sub SettingsDialogSavesTheWindowAndSettingsKeepsIt()
        Dim objWindowSettings As New clsWindowSettings
        Dim colGames As New Collection
        LoadFrom(objWindowSettings, colGames, WindowLine(), GameLine("True", "A"))

        Using frmDialog As New frmSettings(objWindowSettings, colGames)
            frmDialog.Show()
            With frmDialog
                ' The box on the row of the "X" label, between it and "Size:", shows the window's X
                Assert.Equal("100", .grpWindow.GetChildAtPoint(New Point((.lblWindowX.Right + .lblWindowSize.Left) \ 2, .lblWindowX.Top + .lblWindowX.Height \ 2)).Text)

                ' An empty or non-numeric box turns pink, and nothing is saved
                .txtWindowWidth.Text = ""
                .txtSettingsButtonY.Text = "y"
                ' Two boxes are bad at once, and both must be marked.
                .btnSave.PerformClick()
                ' DialogResult stays None, so the dialog does not close.
                Assert.Equal(DialogResult.None, .DialogResult)
                Assert.Equal(Color.LightPink, .txtWindowWidth.BackColor)
                Assert.Equal(Color.LightPink, .txtSettingsButtonY.BackColor)
                ' The size still matches WindowLine, so no field was copied to the settings.
                Assert.Equal(New Size(300, 280), objWindowSettings.Size)

                ' Browsing from an empty image box opens the file dialog
                .txtWindowImagePath.Text = ""
                .txtSettingsButtonImagePath.Text = ""
                ' Each browse button must open one modal dialog, so the count is 2.
                Assert.Equal(2, CancelFileDialogs(.btnWindowImageBrowse, .btnSettingsButtonImageBrowse))

                ' Add works with nothing selected and keeps the new game under its key
                .btnAddGame.Visible = True
                .lstGames.ClearSelected()
                ' The action is registered before the click, since Add opens the game dialog
                ' modally and the click does not return until it closes.
                WhenModal(Of frmGameSettings)(Sub(frmGame)
                                                  frmGame.txtGameID.Text = "N"
                                                  frmGame.txtGameName.Text = "Game N"
                                                  frmGame.txtGameEXEPath.Text = strExePath
                                                  frmGame.btnSave.PerformClick()
                                              End Sub)
                .btnAddGame.PerformClick()
                ' The Collection is indexed by key. The new game is stored under "N", and its
                ' button Tag is that key.
                Assert.Equal("Game N", colGames("N").Name)
                Assert.Equal("N", colGames("N").ButtonSettings.Tag)

                .txtWindowX.Text = "30"
                .txtWindowY.Text = "40"
                .txtWindowWidth.Text = "310"
                .txtWindowHeight.Text = "290"
                .txtSettingsButtonX.Text = "5"
                .txtSettingsButtonY.Text = "6"
                .txtSettingsButtonWidth.Text = "70"
                .txtSettingsButtonHeight.Text = "20"
                ' With every box numeric, Save goes through and writes into the objects passed to
                ' the dialog.
                .btnSave.PerformClick()
            End With
        End Using
        ' The dialog changed the caller's objWindowSettings itself, with no copy to hand back.
        Assert.Equal(New Point(30, 40), objWindowSettings.Location)

        SaveSettings(objWindowSettings, colGames)
        Dim objLoaded As New clsWindowSettings
        Dim colLoaded As New Collection
        ' Loading into fresh objects shows the saved file holds the edits as well as the games.
        LoadSettings(objLoaded, colLoaded)
        Assert.Equal(New Point(30, 40), objLoaded.Location)
        Assert.Equal(New Size(310, 290), objLoaded.Size)
        Assert.Equal(New Point(5, 6), objLoaded.ButtonSettings.Location)
        Assert.Equal(New Size(70, 20), objLoaded.ButtonSettings.Size)
        Assert.Equal("Game A", colLoaded("A").Name)
    End Sub

    <Fact>
    Public Sub GameSettingsDialogSavesTheGameAndMarksMissingPaths()
        Dim colGames As New Collection
        LoadFrom(New clsWindowSettings, colGames, WindowLine(), GameLine("True", "A"))
        Dim objGame As clsGameSettings = colGames("A")

        Using frmDialog As New frmGameSettings(objGame)
            frmDialog.Show()
            With frmDialog
                ' The exe path from GameLine does not exist, so it is pink. The saves path is the
                ' test folder, which exists, so it is white.
                Assert.Equal(Color.LightPink, .txtGameEXEPath.BackColor)
                Assert.Equal(Color.White, .txtGameSavedGamesPath.BackColor)
                ' The box turns pink as soon as its text names something that is not an existing
                ' folder, before any Save.
                .txtGameSavedGamesPath.Text = strExePath
                Assert.Equal(Color.LightPink, .txtGameSavedGamesPath.BackColor)

                .chkIsInstalled.Checked = False
                .txtGameName.Text = "Renamed"
                .txtGameEXEPath.Text = strImagePath
                .txtGameSavedGameFileNameExpression.Text = "\.sav$"
                .chkBackupDuringRun.Checked = True
                .chkBackupPostRun.Checked = False
                .txtButtonX.Text = "7"
                .txtButtonHeight.Text = "33"

                ' An empty or non-numeric box turns pink, and nothing is saved
                .txtButtonY.Text = "y"
                ' With one bad box, the save is refused.
                .btnSave.PerformClick()
                Assert.Equal(DialogResult.None, .DialogResult)
                Assert.Equal(Color.LightPink, .txtButtonY.BackColor)
                ' The name still reads "Game A", although it was edited above, so no field is
                ' saved while any box is bad.
                Assert.Equal("Game A", objGame.Name)
                .txtButtonY.Text = "12"
                .btnSave.PerformClick()

                ' Browsing from an empty path box opens the file dialog
                .txtGameEXEPath.Text = ""
                .txtButtonImagePath.Text = ""
                ' Both browse buttons must open a dialog when their box is empty.
                Assert.Equal(2, CancelFileDialogs(.btnGameEXEPathBrowse, .btnButtonImageBrowse))
            End With
        End Using
        With objGame
            Assert.False(.IsInstalled)
            Assert.Equal("Renamed", .Name)
            ' The exe path is stored as a FileInfo whose full path is the text typed in.
            Assert.Equal(strImagePath, .EXEFileInfo.FullName)
            Assert.Equal(strExePath, .SavedGamesPath)
            Assert.Equal("\.sav$", .SavedGameFileNamePattern)
            Assert.True(.BackupDuringRun)
            Assert.False(.BackupPostRun)
            Assert.Equal(New Point(7, 12), .ButtonSettings.Location)
            ' The width keeps the 120 from GameLine, and only the height changed.
            Assert.Equal(New Size(120, 33), .ButtonSettings.Size)
        End With
    End Sub

    <Fact>
    Public Sub DesktopShortcutStartsTheLauncherWithTheGameKey()
        Dim strDesktop As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDesktop)
        ' The shortcut should land in this folder rather than the real desktop, which is found
        ' through this variable.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", strDesktop)
        Dim colGames As New Collection
        LoadFrom(New clsWindowSettings, colGames, WindowLine(), GameLine("True", "A"))

        Using frmDialog As New frmGameSettings(colGames("A"))
            frmDialog.Show()
            frmDialog.btnCreateDesktopShortcut.PerformClick()
        End Using
        ' Clearing the variable keeps later tests from using this folder as their desktop.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Nothing)

        ' The shortcut is named after the game's name. Its Field=value lines are read back as
        ' text.
        Dim strShortcut() As String = File.ReadAllLines(Path.Combine(strDesktop, "Game A.lnk"))
        ' The shortcut starts the running program, here the test host, with the game key as its
        ' argument.
        Assert.Contains("TargetPath=" & Application.ExecutablePath, strShortcut)
        Assert.Contains("Arguments=A", strShortcut)
        Directory.Delete(strDesktop, True)
    End Sub

End Class
