''' <summary>What OptionsForm3 called and no file held: its texts by number, hidden, as the string
''' providers give them.</summary>
Partial Public Class OptionsForm3

    Private Shared Function GetMessageText(ByVal id As Integer) As String
        Return HiddenText.Token.Of_(id)
    End Function
End Class
