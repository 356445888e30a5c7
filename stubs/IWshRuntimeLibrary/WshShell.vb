' Stand-in for the Windows Script Host shortcut objects (IWshRuntimeLibrary, a COM library that
' this machine does not have). A shortcut is saved as plain text, one "Field=value" a line, so that
' it can be read back and followed.

''' <summary>
''' Makes shortcut objects, as WScript.Shell does.
''' </summary>
Public Class WshShell

    ''' <summary>
    ''' Returns a shortcut that Save writes to strPathLink; nothing is written before that.
    ''' </summary>
    Public Function CreateShortcut(ByVal strPathLink As String) As IWshShortcut
        Return New IWshShortcut(strPathLink)
    End Function

End Class

''' <summary>
''' A shortcut file: what it starts, with which arguments and where.
''' </summary>
Public Class IWshShortcut

    Private ReadOnly strPathLink As String

    Public Property TargetPath As String
    Public Property Arguments As String
    Public Property WorkingDirectory As String
    Public Property WindowStyle As Integer
    Public Property IconLocation As String

    Friend Sub New(ByVal strPath As String)
        strPathLink = strPath
    End Sub

    ''' <summary>
    ''' Writes the shortcut to its path, overwriting one that is there.
    ''' </summary>
    Public Sub Save()
        IO.File.WriteAllLines(strPathLink, New String() {
            "TargetPath=" & TargetPath,
            "Arguments=" & Arguments,
            "WorkingDirectory=" & WorkingDirectory,
            "WindowStyle=" & WindowStyle,
            "IconLocation=" & IconLocation})
    End Sub

End Class
