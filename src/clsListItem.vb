''' <summary>
''' An entry of a list box: the text shown and the value behind it.
''' </summary>
Public Class clsListItem

    ''' <summary>
    ''' Text shown in the list
    ''' </summary>
    Public Property Text As String

    ''' <summary>
    ''' Value behind the text
    ''' </summary>
    Public Property Value As Object

    ''' <summary>
    ''' Creates a list entry
    ''' </summary>
    ''' <param name="strText">Text shown in the list</param>
    ''' <param name="objValue">Value behind the text</param>
    Public Sub New(ByVal strText As String, ByVal objValue As Object)
        Text = strText
        Value = objValue
    End Sub

End Class
