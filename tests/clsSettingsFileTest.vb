Imports System.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' LoadSettings and SaveSettings use settings.dat beside the running program, here the test host.
''' Each test writes its own file there, and it is removed again after the test.
''' </summary>
Public MustInherit Class clsSettingsFileTest
    Implements IDisposable

    Protected ReadOnly strSettingsPath As String = Application.StartupPath & "\settings.dat"

    ' Paths that reach Image.FromFile use forward slashes
    Protected ReadOnly strImagePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "images", "game.png")

    Protected ReadOnly strExePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "missing", "game.exe")

    ''' <summary>
    ''' Window at (100, 50), 300 x 280, settings button at (10, 220), 80 x 25
    ''' </summary>
    Protected Function WindowLine(Optional ByVal strX As String = "100", Optional ByVal strY As String = "50") As String
        Return Join(New String() {strX, strY, "300", "280", strImagePath, "10", "220", "80", "25", strImagePath}, vbTab)
    End Function

    ''' <summary>
    ''' A game whose button lies at (12, 12), 120 x 60; unless given, its exe is missing and its
    ''' saves lie in the test's folder
    ''' </summary>
    Protected Function GameLine(ByVal strInstalled As String, ByVal strKey As String,
                                Optional ByVal strGameExePath As String = Nothing, Optional ByVal strSavedGamesPath As String = Nothing) As String
        Return Join(New String() {strInstalled, strKey, "Game " & strKey, If(strGameExePath, strExePath), If(strSavedGamesPath, AppDomain.CurrentDomain.BaseDirectory),
                                  "^slot\d+\.sav$", "True", "False", "True", "12", "12", "120", "60", strImagePath}, vbTab)
    End Function

    ''' <summary>
    ''' Writes settings.dat with the window line and the game lines, then loads it as Main does
    ''' </summary>
    Protected Sub LoadFrom(ByVal objWindowSettings As clsWindowSettings, ByVal colGames As Collection, ByVal ParamArray strLines() As String)
        File.WriteAllText(strSettingsPath, Join(strLines, vbCrLf))
        LoadSettings(objWindowSettings, colGames)
    End Sub

    ''' <summary>
    ''' Once a modal dialog of this type is open and waits for input, acts on it once
    ''' </summary>
    Protected Sub WhenModal(Of T As Form)(ByVal objAction As Action(Of T))
        Dim objIdle As EventHandler = Nothing
        objIdle = Sub()
                      Dim frmModal As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(frmOpen) frmOpen.Modal)
                      If frmModal IsNot Nothing Then
                          RemoveHandler Application.Idle, objIdle
                          objAction(frmModal)
                      End If
                  End Sub
        AddHandler Application.Idle, objIdle
    End Sub

    ''' <summary>
    ''' Presses each browse button and cancels the file dialog it opens; returns how many opened
    ''' </summary>
    Protected Function CancelFileDialogs(ByVal ParamArray btnBrowse() As Button) As Integer
        Dim intOpened As Integer = 0
        For Each btnOne As Button In btnBrowse
            WhenModal(Of Form)(Sub(frmBrowse)
                                   intOpened += 1
                                   frmBrowse.Close()
                               End Sub)
            btnOne.PerformClick()
        Next
        Return intOpened
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(strSettingsPath)
    End Sub

End Class
