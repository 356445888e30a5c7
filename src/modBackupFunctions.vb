' Keeps rotating backups of a game's save files that match a file-name regex. The copies go in
' backups\child, parent and grandparent under the saves folder, and older copies are gzipped into
' backups\archive. DoBackup creates the folders, then compares the MD5 of each matching save's
' contents with the checksum recorded in the child copy's .dat sidecar. Only a new or changed save
' causes work: every generation shifts one step older, then the save is copied into child with a
' fresh sidecar. Each sidecar holds checksum, date and time separated by tabs, and ArchiveSave
' reuses the date and time to name archived copies.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Security.Cryptography
Imports System.IO.Compression

Module modBackupFunctions

    Public Sub DoBackup(ByRef objGameSettings As clsGameSettings)
        CheckFolderStructure(objGameSettings.SavedGamesPath)
        Dim objDir As New DirectoryInfo(objGameSettings.SavedGamesPath)
        Dim objSave As FileInfo
        Dim strNewInfo() As String
        Dim strOldInfo() As String

        For Each objSave In objDir.GetFiles()
            ' The pattern is a regular expression tested against the bare file name; GetFiles
            ' lists only top-level files, so the backup subfolders are not scanned.
            If Regex.IsMatch(objSave.Name, objGameSettings.SavedGameFileNamePattern) Then
                strNewInfo = GetBackupData(objSave)

                If File.Exists(objGameSettings.SavedGamesPath & "\backups\child\" & objSave.Name) Then
                    strOldInfo = GetPreviousBackupData(objSave, "\backups\child\")

                    ' Only the checksums are compared, so an unchanged save is skipped however
                    ' often DoBackup runs, and no generation is rotated.
                    If strNewInfo(0) <> strOldInfo(0) Then
                        ' Rotation must come first: BackupSaveGame copies into child without
                        ' overwriting, so the child slot has to be emptied before the copy.
                        SortPreviousBackups(objSave)
                        BackupSaveGame(objSave, strNewInfo)
                    End If
                Else
                    BackupSaveGame(objSave, strNewInfo)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Must run before any copy or move, since each of them targets one of these five folders.
    ''' </summary>
    Private Sub CheckFolderStructure(ByVal strSavedGamesPath As String)
        If Not Directory.Exists(strSavedGamesPath & "\backups") Then
            Directory.CreateDirectory(strSavedGamesPath & "\backups")
        End If
        If Not Directory.Exists(strSavedGamesPath & "\backups\child") Then
            Directory.CreateDirectory(strSavedGamesPath & "\backups\child")
        End If
        If Not Directory.Exists(strSavedGamesPath & "\backups\parent") Then
            Directory.CreateDirectory(strSavedGamesPath & "\backups\parent")
        End If
        If Not Directory.Exists(strSavedGamesPath & "\backups\grandparent") Then
            Directory.CreateDirectory(strSavedGamesPath & "\backups\grandparent")
        End If
        If Not Directory.Exists(strSavedGamesPath & "\backups\archive") Then
            Directory.CreateDirectory(strSavedGamesPath & "\backups\archive")
        End If
    End Sub

    ''' <summary>
    ''' Joins the Hex text of each hash byte in order, so a byte of 171 adds "AB" to the result.
    ''' </summary>
    Private Function GetFileCheckSum(ByVal strFilePath As String) As String
        Dim objFileStream As New FileStream(strFilePath, FileMode.Open, FileAccess.Read)
        Dim objMD5 As New MD5CryptoServiceProvider
        Dim StrCheckSum As String = Nothing
        Dim arrHash As Byte()

        arrHash = objMD5.ComputeHash(objFileStream)
        objMD5.Dispose()
        objFileStream.Close()
        objFileStream.Dispose()

        For Each Hash As Byte In arrHash
            StrCheckSum += Hex(Hash)
        Next
        Return StrCheckSum
    End Function

    Private Function GetBackupData(ByRef objFileInfo As FileInfo) As String()
        ' Index 3 is never filled; only the checksum, date and time are used.
        Dim strNewBackupInfo(3) As String

        strNewBackupInfo(0) = GetFileCheckSum(objFileInfo.FullName)
        strNewBackupInfo(1) = CStr(Date.Now.Day) & "-" & CStr(Date.Now.Month) & "-" & CStr(Date.Now.Year)
        ' Parts are not zero-padded, so 9:05:07 becomes "9-5-7".
        strNewBackupInfo(2) = CStr(Date.Now.Hour) & "-" & CStr(Date.Now.Minute) & "-" & CStr(Date.Now.Second)

        Return strNewBackupInfo
    End Function

    ''' <summary>
    ''' strBackupPath is appended between the save's folder and name, so it needs leading and
    ''' trailing backslashes; the split yields checksum, date and time.
    ''' </summary>
    Private Function GetPreviousBackupData(ByRef objFileInfo As FileInfo, ByVal strBackupPath As String) As String()
        Dim strData As String = ReadEntireFile(objFileInfo.DirectoryName & strBackupPath & objFileInfo.Name & ".dat")
        Return Split(strData, vbTab)
    End Function

    ''' <summary>
    ''' Works from oldest to newest so each destination is empty before something moves in:
    ''' grandparent goes to archive, parent to grandparent, then child to parent, each save moved
    ''' together with its .dat.
    ''' </summary>
    Private Sub SortPreviousBackups(ByVal objSavedGame As FileInfo)
        With objSavedGame
            If File.Exists(.DirectoryName & "\backups\child\" & .Name) Then
                If File.Exists(.DirectoryName & "\backups\parent\" & .Name) Then
                    If File.Exists(.DirectoryName & "\backups\grandparent\" & .Name) Then
                        ArchiveSave(.DirectoryName & "\backups\archive", New FileInfo(.DirectoryName & "\backups\grandparent\" & .Name))
                    End If
                    File.Move(.DirectoryName & "\backups\parent\" & .Name, .DirectoryName & "\backups\grandparent\" & .Name)
                    File.Move(.DirectoryName & "\backups\parent\" & .Name & ".dat", .DirectoryName & "\backups\grandparent\" & .Name & ".dat")
                End If
                File.Move(.DirectoryName & "\backups\child\" & .Name, .DirectoryName & "\backups\parent\" & .Name)
                File.Move(.DirectoryName & "\backups\child\" & .Name & ".dat", .DirectoryName & "\backups\parent\" & .Name & ".dat")
            End If
        End With
    End Sub

    Private Sub ArchiveSave(ByVal strArchivePath As String, ByVal objSavedGame As FileInfo)
        Dim strInfo As String = ReadEntireFile(objSavedGame.FullName & ".dat")
        Dim strArchvedSavePath As String
        Dim strInfoArray() As String

        strInfoArray = strInfo.Split(New Char() {CChar(vbTab)})
        ' Produces "<save name> <date> <time>", which CompressFile then extends with ".gz".
        strArchvedSavePath = strArchivePath & "\" & objSavedGame.Name & " " & strInfoArray(1) & " " & strInfoArray(2)

        File.Move(objSavedGame.FullName, strArchvedSavePath)
        ' The sidecar is dropped because its date and time now live in the archived file's name.
        File.Delete(objSavedGame.FullName & ".dat")
        CompressFile(strArchvedSavePath, True)
    End Sub

    Private Sub CompressFile(ByVal strFilePath As String, Optional ByVal blnDeleteOriginal As Boolean = True)
        Dim objFileStream As New FileStream(strFilePath, FileMode.Open, FileAccess.Read)
        Dim objCompressedFileStream As New FileStream(strFilePath & ".gz", FileMode.Create)
        Dim objGzipStream As New GZipStream(objCompressedFileStream, CompressionMode.Compress)

        objFileStream.CopyTo(objGzipStream)
        ' The source is closed before the optional delete, since an open read handle would keep
        ' the file locked.
        objFileStream.Close()

        If blnDeleteOriginal Then
            File.Delete(strFilePath)
        End If

        ' The gzip stream is closed before its underlying file stream so the last compressed data
        ' is written out.
        objGzipStream.Close()
        objGzipStream.Dispose()
        objCompressedFileStream.Close()
        objCompressedFileStream.Dispose()
        objFileStream.Close()
        objFileStream.Dispose()
    End Sub

    Private Sub BackupSaveGame(ByRef objFileInfo As FileInfo, ByRef strBackupInfo() As String)
        ' The sidecar is written first in the tab-separated order that GetPreviousBackupData and
        ' ArchiveSave read back.
        Dim sw As New StreamWriter(objFileInfo.DirectoryName & "\backups\child\" & objFileInfo.Name & ".dat")
        With sw
            .Write(strBackupInfo(0) & vbTab & strBackupInfo(1) & vbTab & strBackupInfo(2))
        End With
        sw.Close()
        sw.Dispose()
        File.Copy(objFileInfo.FullName, objFileInfo.DirectoryName & "\backups\child\" & objFileInfo.Name)
    End Sub

End Module
