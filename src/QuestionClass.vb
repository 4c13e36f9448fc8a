''' <summary>
''' One question row on a page. ButtonText, StorageText and GoNextQ are parallel arrays: answer k
''' has the caption ButtonText(k), with a leading '+' or '-', adds StorageText(k) to the report and
''' opens the page's next question when GoNextQ(k) is True.
''' </summary>
Public Class QuestionClass

    Public QText As String
    ''' <summary>
    ''' Shows the comment box with this question; what is typed is added to the report.
    ''' </summary>
    Public PromptForComment As Boolean
    Public ButtonText(4) As String
    Public StorageText(4) As String
    Public GoNextQ(4) As Boolean

End Class
