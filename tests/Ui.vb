Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test's body on one UI thread, with the program started as it starts itself: its main
''' form is My.Forms.Main, on a fresh copy of the shipped QuaraNia.ini.
''' </summary>
Public Module Ui
    Private ReadOnly _queue As New BlockingCollection(Of Action)
    Private _thread As Thread
    Private ReadOnly _pristineIni As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuaraNia.ini"))

    Public Sub Run(ByVal body As Action)
        If _thread Is Nothing Then
            _thread = New Thread(Sub()
                                     For Each work As Action In _queue.GetConsumingEnumerable()
                                         work()
                                     Next
                                 End Sub)
            _thread.IsBackground = True
            _thread.SetApartmentState(ApartmentState.STA)
            _thread.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim()
            _queue.Add(Sub()
                           Try
                               body()
                           Catch ex As Exception
                               failure = ExceptionDispatchInfo.Capture(ex)
                           Finally
                               CloseAll()
                               done.Set()
                           End Try
                       End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' The INI the program reads, beside the executable that runs it.
    ''' </summary>
    Public ReadOnly Property IniFile As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "QuaraNia.ini")
        End Get
    End Property

    ''' <summary>
    ''' Starts the program's main window on the shipped INI, after settings given as "key=value".
    ''' </summary>
    Public Function StartMain(ByVal ParamArray settings() As String) As Main
        File.WriteAllText(IniFile, _pristineIni)
        Messages.IniFile = IniFile
        For Each setting As String In settings
            UserSettings.SetValue(setting.Split("="c)(0), setting.Split("="c)(1))
        Next
        Dim main As Main = Global.QuaraNia.My.MyProject.Forms.Main
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    Private Sub CloseAll()
        Global.QuaraNia.My.MyProject.Forms.Main = Nothing
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Application.DoEvents()
    End Sub

End Module
