''' <summary>
''' Appearance of the main window and its settings button, the first line of settings.dat.
''' </summary>
Public Class clsWindowSettings

    ''' <summary>
    ''' Position of the window; Nothing centres it on the screen
    ''' </summary>
    Public Property Location As Point

    ''' <summary>
    ''' Size of the window
    ''' </summary>
    Public Property Size As Size

    ''' <summary>
    ''' Path of the window's background image
    ''' </summary>
    Public Property BackgroundImage As String

    ''' <summary>
    ''' Appearance of the settings button
    ''' </summary>
    Public Property ButtonSettings As New clsButtonSettings

End Class
