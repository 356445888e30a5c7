''' <summary>
''' Appearance of one button on the main window: a game's launch button or the settings button.
''' </summary>
Public Class clsButtonSettings

    ''' <summary>
    ''' Control name; launch buttons are "btnLaunch" followed by the game's key
    ''' </summary>
    Public Property Name As String

    ''' <summary>
    ''' Position of the button on the window
    ''' </summary>
    Public Property Location As Point

    ''' <summary>
    ''' Size of the button
    ''' </summary>
    Public Property Size As Size

    ''' <summary>
    ''' Path of the button's image
    ''' </summary>
    Public Property BackgroundImage As String

    ''' <summary>
    ''' Key of the game the button launches
    ''' </summary>
    Public Property Tag As String

End Class
