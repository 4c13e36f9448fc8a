''' <summary>
''' One training page: its texts, the picture shown with it, up to five questions, and the report
''' text its answers build up for the issues report.
''' </summary>
Public Class Page

    Public Title As String
    Public Header As String
    ''' <summary>
    ''' Name of a picture embedded in the program, or empty for none.
    ''' </summary>
    Public Picture As String
    ''' <summary>
    ''' Report text built by the answers; it counts as an issue when it starts with '-'.
    ''' </summary>
    Public BossReport As String
    Public Questions(4) As QuestionClass

End Class
