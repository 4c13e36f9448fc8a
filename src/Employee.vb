''' <summary>
''' The person taking the training, as entered or passed by the launcher.
''' </summary>
Public Class Employee

    Public Name As String = ""
    Public Location As String = ""
    Public EmployeeID As String = ""

    Public Sub Add(ByVal strName As String, ByVal strLocation As String, ByVal strEmployeeID As String)
        Name = strName
        Location = strLocation
        EmployeeID = strEmployeeID
    End Sub

    ''' <summary>
    ''' One line naming the person: the name, then the location and the ID where they are given,
    ''' for example "Ann Smith, Leeds, 1234".
    ''' </summary>
    Public ReadOnly Property Display() As String
        Get
            Dim strDisplay As String = Name
            If Location.Length > 0 Then strDisplay = strDisplay & ", " & Location
            If EmployeeID.Length > 0 Then strDisplay = strDisplay & ", " & EmployeeID
            Return strDisplay
        End Get
    End Property

End Class
