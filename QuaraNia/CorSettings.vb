''' <summary>
''' Looks up localized text in an INI file through the Win32 GetPrivateProfileStringW call and swaps
''' the %PRODUCT_NAME% placeholder for QuaraNia. Messages keeps the INI path and the current
''' language section in shared fields, so both must be assigned before any lookup. The language list
''' comes from a count read through UserSettings and from the Name key of sections Language1 to
''' LanguageN. Missing keys come back as "x".
''' </summary>
Module IniFileHandling
    Public Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Public Function GetProfileString(ByVal FName As String, ByVal sec As String, ByVal key As String, ByVal def As String) As String
        Dim Risultato As String
        Dim Ritorno As Integer
        ' The API writes into this preallocated buffer, so values longer than 10000 characters
        ' come back truncated.
        Risultato = Space(10000)
        Ritorno = GetPrivateProfileString(sec, key, def, Risultato, Len(Risultato), FName)
        ' The return value counts copied characters without the terminating null, so a stored
        ' value Ciao gives 4 and only those characters are kept.
        Risultato = Risultato.Substring(0, Ritorno)
        Risultato = Risultato.Replace("%PRODUCT_NAME%", "QuaraNia")
        Return Risultato
    End Function
End Module
Public Class Messages
    Public Shared IniFile As String = Nothing
    Public Shared Language As String = Nothing

    'lista lingue
    Public Shared Function GetLanguagesNumber() As Integer
        ' A missing count falls back to 0, which makes GetLanguages return an empty array, while a
        ' non-numeric value makes Convert.ToInt32 throw.
        Return Convert.ToInt32(UserSettings.GetValue("Languages", "TotalLanguages", "0"))
    End Function

    Public Shared Function GetLanguages() As String()
        Dim risultato() As String = {}

        For i As Integer = 1 To GetLanguagesNumber()
            ' Each pass grows the array by one, since the new upper bound equals the old length: 0
            ' elements become 1, then 2.
            ReDim Preserve risultato(risultato.Length)
            risultato(risultato.GetUpperBound(0)) = GetLanguageName(i)
        Next

        Return risultato
    End Function

    Public Shared Function GetLanguageName(ByVal numero As Integer) As String
        Return GetProfileString(IniFile, "Language" & numero.ToString, "Name", "x")
    End Function

    Public Shared Function GetMessage(ByVal key As String) As String
        Return GetProfileString(IniFile, Language, key, "x")
    End Function

    Public Shared Function GetMessageFolderNotValid() As String
        Return GetProfileString(IniFile, Language, "msg28", "x")
    End Function

    Public Shared Function GetMessageIntervalNotValid() As String
        Return GetProfileString(IniFile, Language, "msg29", "x")
    End Function

    Public Shared Function GetMessageStopCaptureNotValid() As String
        Return GetProfileString(IniFile, Language, "msg30", "x")
    End Function

    Public Shared Function GetTraduzione(ByVal key As String) As String
        Return GetProfileString(IniFile, Language, key, "x")
    End Function

    Public Shared Function GetMessageFileNotValid() As String
        Return GetProfileString(IniFile, Language, "msg31", "x")
    End Function

    Public Shared Function GetMessageFrameNotValid() As String
        Return GetProfileString(IniFile, Language, "msg32", "x")
    End Function

    Public Shared Function GetMessageCodecNotValid() As String
        Return GetProfileString(IniFile, Language, "msg33", "x")
    End Function

End Class
