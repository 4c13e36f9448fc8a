Imports System.Resources

''' <summary>
''' Reads the program's texts from the translation files resource.&lt;culture&gt;.resources in one
''' folder, for the current UI culture.
''' </summary>
Public Class RMAccess

    Private rm As ResourceManager

    Public Sub New(ByVal strResourcesPath As String)
        rm = ResourceManager.CreateFileBasedResourceManager("resource", strResourcesPath, Nothing)
    End Sub

    ''' <summary>
    ''' The text stored under strKey for the current UI culture. The English text is given back
    ''' when there is no file for the culture, no such key, or the look-up fails.
    ''' </summary>
    Public Function MyGetString(ByVal strKey As String, ByVal strEnglish As String) As String
        Dim strText As String = Nothing
        Try
            strText = rm.GetString(strKey)
        Catch
        End Try
        If strText Is Nothing Then strText = strEnglish
        Return strText
    End Function

End Class
