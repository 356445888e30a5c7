Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO

Module modFileFunctions

    ''' <summary>
    ''' Returns the whole file as text. A missing file throws.
    ''' </summary>
    Public Function ReadEntireFile(ByVal strPath As String) As String
        Dim sr As New StreamReader(strPath)
        Dim strData As String

        strData = sr.ReadToEnd()
        sr.Close()
        sr.Dispose()
        Return strData
    End Function

    Public Sub WriteToFile(ByVal strPath As String, ByVal strContent As String)
        ' False overwrites any existing file instead of appending.
        Dim sw As New StreamWriter(strPath, False)
        With sw
            .Write(strContent)
        End With
        sw.Close()
        sw.Dispose()
    End Sub

    ''' <summary>
    ''' Expands the %…% placeholders used in settings.dat. Replace compares binary here, so tokens
    ''' must be lower case exactly as written.
    ''' </summary>
    Public Function ReplacePathVariables(ByVal strPath As String) As String
        ReplacePathVariables = strPath
        ReplacePathVariables = Replace(ReplacePathVariables, "%app_path%", Application.StartupPath)
        ReplacePathVariables = Replace(ReplacePathVariables, "%program_files%", Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles))
        ReplacePathVariables = Replace(ReplacePathVariables, "%program_files_x86%", Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86))
        ReplacePathVariables = Replace(ReplacePathVariables, "%my_documents%", Environment.GetFolderPath(Environment.SpecialFolder.Personal))
        ReplacePathVariables = Replace(ReplacePathVariables, "%local_app_data%", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
    End Function

    ''' <summary>
    ''' Returns the folder of a file path. FileInfo rejects an empty path, so an empty path gives
    ''' Nothing, and a browse dialog then has no starting folder.
    ''' </summary>
    Public Function GetFileFolder(ByVal strPath As String) As String
        If strPath = "" Then Return Nothing
        Return New FileInfo(strPath).DirectoryName
    End Function

    ''' <summary>
    ''' Returns the chosen path, or an empty string when the dialog is cancelled.
    ''' </summary>
    Public Function BrowseForFile(ByRef frmParent As Form, ByVal strFilter As String, Optional ByVal strStartPath As String = Nothing) As String
        Dim frmBrowse As New OpenFileDialog

        With frmBrowse
            .Filter = strFilter
            .InitialDirectory = strStartPath
            .ShowDialog(frmParent)

            BrowseForFile = .FileName
        End With
        frmBrowse.Dispose()
    End Function

    ''' <summary>
    ''' Turns each box pink whose text is not a number, and the others white. Returns True when
    ''' every box holds a number.
    ''' </summary>
    Public Function CheckNumberBoxes(ByVal ParamArray txtBoxes() As TextBox) As Boolean
        CheckNumberBoxes = True
        For Each txtBox As TextBox In txtBoxes
            If IsNumeric(txtBox.Text) Then
                txtBox.BackColor = Color.White
            Else
                txtBox.BackColor = Color.LightPink
                CheckNumberBoxes = False
            End If
        Next
    End Function

End Module
