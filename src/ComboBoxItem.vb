''' <summary>
''' An item of a combo box that keeps an id behind the text it shows, so that setting the combo's
''' Text to a user name selects that user.
''' </summary>
Public Class ComboBoxItem
    Public Value As String
    Public Text As String

    Public Sub New(ByVal sValue As String, ByVal sText As String)
        Value = sValue
        Text = sText
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
