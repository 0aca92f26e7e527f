Imports System.Reflection

Public Class MyLibrary

    ''' <summary>
    ''' The program's assembly title, as the message boxes and dialogs show it.
    ''' </summary>
    Public Shared Function GetAssemblyTitle() As String
        Return GetType(MyLibrary).Assembly.GetCustomAttribute(Of AssemblyTitleAttribute)().Title
    End Function

End Class
