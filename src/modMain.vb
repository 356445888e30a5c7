Module modMain

    Private frmWindow As frmMain
    Private objWindowSettings As New clsWindowSettings
    Private colGameSettings As New Collection

    ''' <summary>
    ''' If the command line is a game key, that game runs directly with no window. Otherwise the
    ''' launcher window is shown.
    ''' </summary>
    Public Sub Main()
        LoadSettings(objWindowSettings, colGameSettings)

        If CheckCommandArguments() Then
            RunGame(colGameSettings(Command()))
        Else
            Application.EnableVisualStyles()
            frmWindow = New frmMain(objWindowSettings, colGameSettings)
            frmWindow.ShowDialog()
            frmWindow.Dispose()
        End If

        colGameSettings.Clear()
    End Sub

    ''' <summary>
    ''' True only when the entire command line, as one string, is a key in colGameSettings.
    ''' </summary>
    Private Function CheckCommandArguments()
        If Command() = Nothing Then
            Return False
        ElseIf colGameSettings.Contains(Command()) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shared click handler for launch buttons. The button Tag holds the game key set in
    ''' LoadGameSettings.
    ''' </summary>
    Public Sub ButtonHandle(ByVal sender As Object, ByVal e As EventArgs)
        RunGame(colGameSettings(sender.Tag))
    End Sub

    ''' <summary>
    ''' Order: pre-run backup, start periodic thread, block until the game exits, stop thread,
    ''' post-run backup. The caller is blocked throughout. The thread is interrupted in its sleep,
    ''' never mid-backup, and waited for, so the post-run backup starts only after it has ended.
    ''' </summary>
    Private Sub RunGame(ByRef objGameSettings As clsGameSettings)
        Dim objThreadHandel As New clsThreadHandel
        Dim objThread As New Threading.Thread(AddressOf objThreadHandel.BackupDuringRun)
        objThreadHandel.objGameSettings = objGameSettings
        objThreadHandel.objThread = objThread
        If objGameSettings.BackupPreRun Then
            DoBackup(objGameSettings)
        End If
        If objGameSettings.BackupDuringRun Then
            objThread.Start()
        End If
        LaunchEXE(objGameSettings)
        If objGameSettings.BackupDuringRun Then
            objThread.Interrupt()
            objThread.Join()
        End If
        If objGameSettings.BackupPostRun Then
            DoBackup(objGameSettings)
        End If
    End Sub

    Private Sub LaunchEXE(ByRef objGameSettings As clsGameSettings)
        Dim objProcess As New Process
        With objProcess
            .StartInfo = New ProcessStartInfo(objGameSettings.EXEFileInfo.FullName)
            .StartInfo.WorkingDirectory = objGameSettings.EXEFileInfo.DirectoryName
            .Start()
            ' Waiting here means the post-run backup reads saves only after the game process has
            ' ended.
            .WaitForExit()
            .Dispose()
        End With
    End Sub

End Module

''' <summary>
''' Runs on its own thread. It backs up once immediately, then again after each 15-minute sleep,
''' until RunGame interrupts the sleep.
''' </summary>
Class clsThreadHandel
    Friend objGameSettings As clsGameSettings
    Friend objThread As Threading.Thread
    Sub BackupDuringRun()
        Dim objTime15Minutes As New TimeSpan(0, 15, 0)
        Try
            While objThread.IsAlive()
                DoBackup(objGameSettings)
                Threading.Thread.Sleep(objTime15Minutes)
            End While
        Catch ex As Threading.ThreadInterruptedException
            ' RunGame interrupts the sleep once the game has ended
        End Try
    End Sub
End Class
