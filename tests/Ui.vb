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
    Private ReadOnly _pristineIni As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "shipped.ini"))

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
                               If _answerFailure IsNot Nothing Then Throw New InvalidOperationException("A dialog's answer failed", _answerFailure)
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

    ''' <summary>
    ''' Texts of the message boxes answered so far in this test.
    ''' </summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly _answers As New Queue(Of Action(Of Form))
    Private ReadOnly _answered As New List(Of Form)
    Private WithEvents _timer As Windows.Forms.Timer
    Private _answerFailure As Exception
    Private _seen As Form
    Private ReadOnly _waker As New Control()

    ''' <summary>
    ''' Answers the next modal dialog that opens, in the order they are given.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray answers() As Action(Of Form))
        For Each a As Action(Of Form) In answers
            _answers.Enqueue(a)
        Next
        If _timer Is Nothing Then
            _timer = New Windows.Forms.Timer() With {.Interval = 50}
            _waker.CreateControl()
        End If
        _timer.Start()
    End Sub

    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        ' The timer runs on while the test does: a modal loop whose dialog was answered sees that
        ' it is done only on its next message, which a tick alone does not give it.
        If _answers.Count = 0 Then
            _waker.BeginInvoke(New Action(Sub()
                                          End Sub))
            Return
        End If
        For Each dialog As Form In Application.OpenForms
            ' The same dialog is not answered twice in a row: it stays open while its answer runs.
            If dialog.Visible AndAlso dialog.Modal AndAlso Not _answered.Contains(dialog) Then
                ' A dialog is answered on the tick after the one that first sees it, once it has
                ' settled: Mono's file dialog fills its view after it shows.
                If dialog IsNot _seen Then
                    _seen = dialog
                    Return
                End If
                _seen = Nothing
                _answered.Clear()
                _answered.Add(dialog)
                ' Mono shows its file dialogs in one form, so a closed dialog may come again.
                AddHandler dialog.VisibleChanged, Sub() If Not dialog.Visible Then _answered.Remove(dialog)
                ' Run after the tick: a dialog the answer opens gets its own tick, which would not
                ' come while this one runs.
                Dim answer As Action(Of Form) = _answers.Dequeue()
                dialog.BeginInvoke(New Action(Sub()
                                                  Try
                                                      answer(dialog)
                                                  Catch ex As Exception
                                                      _answerFailure = ex
                                                      dialog.Close()
                                                  End Try
                                              End Sub))
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' A message box: its text is kept in Shown and it returns the given result.
    ''' </summary>
    Public Function Reply(Optional ByVal result As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(box)
                   Shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                   box.DialogResult = result
               End Sub
    End Function

    ''' <summary>
    ''' Clicks the dialog's button with this text, after setting its fields.
    ''' </summary>
    Public Function Press(ByVal button As String, Optional ByVal fill As Action(Of Form) = Nothing) As Action(Of Form)
        Return Sub(dialog)
                   If fill IsNot Nothing Then fill(dialog)
                   Find(Of Button)(dialog, Function(b) b.Text = button).PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' An InputBox: types the text and clicks OK.
    ''' </summary>
    Public Function Type(ByVal text As String) As Action(Of Form)
        Return Press("OK", Sub(box) Find(Of TextBox)(box, Function(t) True).Text = text)
    End Function

    ''' <summary>
    ''' A file dialog: the file's name, the filter's index (0-based), then Open or Save.
    ''' </summary>
    Public Function ChooseFile(ByVal fileName As String, Optional ByVal filter As Integer = 0) As Action(Of Form)
        Return Sub(dialog)
                   Dim types As ComboBox = Find(Of ComboBox)(dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDownList AndAlso c.Items.Count > 0)
                   If types.SelectedIndex <> filter Then types.SelectedIndex = filter
                   Find(Of ComboBox)(dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox)).Text = fileName
                   Find(Of Button)(dialog, Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Public Function Find(Of T As Control)(ByVal parent As Control, ByVal match As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso match(CType(child, T)) Then Return CType(child, T)
            Dim found As T = Find(child, match)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A picture of its own for the tests: white, with a black bar.
    ''' </summary>
    Public Function MakePicture(ByVal width As Integer, ByVal height As Integer) As String
        Dim file As String = Path.Combine(Path.GetTempPath(), "quarania-picture-" & width & "x" & height & ".bmp")
        Using picture As New Bitmap(width, height), g As Graphics = Graphics.FromImage(picture)
            g.Clear(Color.White)
            g.FillRectangle(Brushes.Black, width \ 4, height \ 2, width \ 2, 4)
            picture.Save(file, Imaging.ImageFormat.Bmp)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' A drag with the mouse over the picture, in its own coordinates.
    ''' </summary>
    Public Sub Drag(ByVal main As Main, ByVal fromPoint As Point, ByVal toPoint As Point)
        main.PictureBox1_MouseDown(main.PictureBox1, New MouseEventArgs(MouseButtons.Left, 1, fromPoint.X, fromPoint.Y, 0))
        main.PictureBox1_MouseMove(main.PictureBox1, New MouseEventArgs(MouseButtons.Left, 0, toPoint.X, toPoint.Y, 0))
        main.PictureBox1_MouseUp(main.PictureBox1, New MouseEventArgs(MouseButtons.Left, 1, toPoint.X, toPoint.Y, 0))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Lets the dialogs answered so far open and close.
    ''' </summary>
    Public Sub Wait(Optional ByVal milliseconds As Integer = 300)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The user's choice of a calibration in the toolbar's list.
    ''' </summary>
    Public Sub Choose(ByVal main As Main, ByVal index As Integer)
        main.SelectCalibration.SelectedIndex = index
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.SelectCalibration.ComboBox, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' A picture loaded through File > Import Image From File.
    ''' </summary>
    Public Sub Import(ByVal main As Main, ByVal width As Integer, ByVal height As Integer)
        If main.PictureBox1.Image IsNot Nothing Then Answer(Reply(DialogResult.No))
        Answer(ChooseFile(MakePicture(width, height)))
        main.ImportImageFromFile.PerformClick()
    End Sub

    Public Function Pixels(ByVal image As Bitmap, ByVal match As Func(Of Color, Boolean)) As Integer
        Dim count As Integer = 0
        For x As Integer = 0 To image.Width - 1
            For y As Integer = 0 To image.Height - 1
                If match(image.GetPixel(x, y)) Then count += 1
            Next
        Next
        Return count
    End Function

    Private Sub CloseAll()
        If _timer IsNot Nothing Then _timer.Stop()
        _answers.Clear()
        _answered.Clear()
        _answerFailure = Nothing
        _seen = Nothing
        Shown.Clear()
        Global.QuaraNia.My.MyProject.Forms.Main = Nothing
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        Application.DoEvents()
    End Sub

End Module
