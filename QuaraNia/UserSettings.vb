''' <summary>
''' The user's settings, kept in the program's INI (Messages.IniFile): the keys in its [Settings]
''' section, the language as its 1-based number.
''' </summary>
Public Class UserSettings
    Private Const SECTION As String = "Settings"

    Public Shared Function GetValue(ByVal key As String) As String
        Return GetValue(SECTION, key, "")
    End Function

    Public Shared Function GetValue(ByVal sezione As String, ByVal key As String, ByVal def As String) As String
        Return GetProfileString(Messages.IniFile, sezione, key, def)
    End Function

    Public Shared Sub SetValue(ByVal key As String, ByVal value As String)
        WritePrivateProfileString(SECTION, key, value, Messages.IniFile)
    End Sub

    Public Shared Function GetSelectedLanguage() As Integer
        Return Convert.ToInt32(GetValue(SECTION, "Language", "1"))
    End Function

    Public Shared Sub SetSelectedLanguage(ByVal numero As Integer)
        SetValue("Language", numero.ToString)
    End Sub

End Class
