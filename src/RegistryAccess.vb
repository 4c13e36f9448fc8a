Imports Microsoft.Win32

''' <summary>
''' Settings kept as strings under the program's key in the current user's registry.
''' </summary>
Public Class RegistryAccess

    Private Const strKeyPath As String = "Software\DorneZa\DSETraining"

    ''' <summary>
    ''' The value stored under strName, or strDefault when there is none.
    ''' </summary>
    Public Shared Function GetStringRegistryValue(ByVal strName As String, ByVal strDefault As String) As String
        Using regKey As RegistryKey = Registry.CurrentUser.OpenSubKey(strKeyPath)
            If regKey Is Nothing Then Return strDefault
            Return regKey.GetValue(strName, strDefault).ToString()
        End Using
    End Function

    Public Shared Sub SetStringRegistryValue(ByVal strName As String, ByVal strValue As String)
        Using regKey As RegistryKey = Registry.CurrentUser.CreateSubKey(strKeyPath)
            regKey.SetValue(strName, strValue)
        End Using
    End Sub

End Class
