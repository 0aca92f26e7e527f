''' <summary>
''' The INI rules that the settings and the texts rest on: IniFileHandling through the kernel32
''' functions, and UserSettings over them.
''' </summary>
Public Class SettingsTests
    ''' <summary>
    ''' The constructor rewrites this temp file before each test, so what one test writes never
    ''' reaches the next.
    ''' </summary>
    Private ReadOnly _ini As String = Path.Combine(Path.GetTempPath(), "quarania-settings.ini")

    Public Sub New()
        ' The test below checks three things in this text: the spaces around English, the
        ' %PRODUCT_NAME% token, and that TotalLanguages=2 while only [Language1] exists.
        File.WriteAllText(_ini, "[Languages]" & vbCrLf & "TotalLanguages=2" & vbCrLf & vbCrLf & "[Language1]" & vbCrLf & "Name = English " & vbCrLf & "Exit=Exit %PRODUCT_NAME%" & vbCrLf & "[Settings]" & vbCrLf & "Language=2" & vbCrLf)
        Messages.IniFile = _ini
    End Sub

    <Fact>
    Public Sub ReadsKeysWithoutRegardToCaseTrimmedAndWithTheProductName()
        Assert.Equal("English", GetProfileString(_ini, "language1", "NAME", "x"))
        Assert.Equal("Exit QuaraNia", GetProfileString(_ini, "Language1", "Exit", "x"))
        ' The second name falls back to "x" because no [Language2] section exists.
        Assert.Equal({"English", "x"}, Messages.GetLanguages())
        Assert.Equal(2, UserSettings.GetSelectedLanguage())
    End Sub

    <Fact>
    Public Sub GivesTheDefaultForAMissingKeySectionOrFile()
        Assert.Equal("x", GetProfileString(_ini, "Language1", "Missing", "x"))
        Assert.Equal("", UserSettings.GetValue("Missing"))
        Assert.Equal("d", GetProfileString(_ini & ".none", "Settings", "Language", "d"))
    End Sub

    <Fact>
    Public Sub WritesReplaceTheKeyOrAddItAndItsSection()
        ' The key differs in case from Language=2, so it must replace that line, not add a second
        ' one, as the single-line assertion below checks.
        UserSettings.SetValue("language", "1")
        UserSettings.SetValue("Cal0", "1. Righello")
        WritePrivateProfileString("Other", "Key", "Value", _ini)
        Assert.Equal(1, UserSettings.GetSelectedLanguage())
        Assert.Equal("1. Righello", UserSettings.GetValue("Cal0"))
        Assert.Equal("Value", UserSettings.GetValue("Other", "Key", ""))
        Assert.Equal("English", Messages.GetLanguageName(1))
        Dim lines As String() = File.ReadAllLines(_ini)
        Assert.Single(lines, Function(l) l.StartsWith("language=", StringComparison.OrdinalIgnoreCase))
        ' [Settings] holds Language and then the new Cal0, so a key added to an existing section
        ' goes after that section's key.
        Assert.Equal("Cal0=1. Righello", lines(Array.IndexOf(lines, "[Settings]") + 2))
    End Sub

End Class
