' Stand-in for a game, which this machine does not have. Each run changes its save file,
' saves\slot1.sav under the working directory, so that every launch gives the backup a real change.

Module modStandInGame

    ''' <summary>
    ''' Counts this run in the save file: the file holds how often the game has run.
    ''' </summary>
    Sub Main()
        Dim strSavePath As String = IO.Path.Combine("saves", "slot1.sav")
        Dim intRuns As Integer = 0

        IO.Directory.CreateDirectory("saves")
        If IO.File.Exists(strSavePath) Then
            intRuns = CInt(IO.File.ReadAllText(strSavePath))
        End If
        IO.File.WriteAllText(strSavePath, CStr(intRuns + 1))
    End Sub

End Module
