''' <summary>
''' One game of settings.dat: where it runs, where its saves lie, when they are backed up and
''' how its launch button looks.
''' </summary>
Public Class clsGameSettings

    ''' <summary>
    ''' Only installed games get a launch button
    ''' </summary>
    Public Property IsInstalled As Boolean

    ''' <summary>
    ''' Key of the game in the collection and on the command line
    ''' </summary>
    Public Property Key As String

    ''' <summary>
    ''' Name shown in the settings and given to the desktop shortcut
    ''' </summary>
    Public Property Name As String

    ''' <summary>
    ''' The game's executable
    ''' </summary>
    Public Property EXEFileInfo As IO.FileInfo

    ''' <summary>
    ''' Folder holding the saves; the backups folder is made inside it
    ''' </summary>
    Public Property SavedGamesPath As String

    ''' <summary>
    ''' Regular expression a save's file name must match to be backed up
    ''' </summary>
    Public Property SavedGameFileNamePattern As String

    ''' <summary>
    ''' Back up before the game starts
    ''' </summary>
    Public Property BackupPreRun As Boolean

    ''' <summary>
    ''' Back up every 15 minutes while the game runs
    ''' </summary>
    Public Property BackupDuringRun As Boolean

    ''' <summary>
    ''' Back up after the game has ended
    ''' </summary>
    Public Property BackupPostRun As Boolean

    ''' <summary>
    ''' Appearance of the game's launch button
    ''' </summary>
    Public Property ButtonSettings As New clsButtonSettings

End Class
