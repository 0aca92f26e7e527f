''' <summary>
''' Saves still frames from the capture control to numbered bitmap files on a timer. Start picks the
''' number after the highest eight-digit name already in the folder. A thread-pool timer then calls
''' SaveImage at once and every interval milliseconds; each tick writes the file, raises
''' CapturedImage with its path and advances the number. The deadline is fixed in the constructor,
''' and once it has passed, every tick also raises Expired until Stop disposes the timer, so Stop
''' must come after Start.
''' </summary>
Public Class CaptureImages
    Public Event Expired(sender As Object, e As EventArgs)
    Public Event CapturedImage(sender As Object, e As CapturedImageEventArgs)
    Private _ax As AxLTMMLib.AxltmmCaptureCtrl
    Private _folder As String = Nothing
    Private _interval As Integer = 0
    Private _timer As System.Threading.Timer
    Private _counter As Integer = 0
    Private _expireTime As Date = Nothing
    Public Sub New(ax As AxLTMMLib.AxltmmCaptureCtrl, folder As String, interval As Integer, lifeTime As Integer)
        Me._ax = ax
        Me._folder = folder
        Me._interval = interval
        ' The lifetime runs from construction, not from Start, so any delay before Start shortens
        ' the capture.
        Me._expireTime = Date.Now.AddSeconds(lifeTime)
    End Sub
    Public Sub Start()
        Me._counter = Me.GetFirstFreeFileName()
        Me._timer = New System.Threading.Timer(AddressOf Me.SaveImage, Nothing, 0, Me._interval)
    End Sub
    Public Sub [Stop]()
        Me._timer.Dispose()
    End Sub
    Private Sub SaveImage(stateInfo As Object)
        ' A tick that comes while the last one still runs waits for it, so each takes its own number.
        SyncLock Me
            Me._ax.SaveStillBitmap(Me.GetFileName, 0, 0, 0, 1000)
            ' GetFileName is read again before the counter advances, so the event reports the file
            ' just saved.
            RaiseEvent CapturedImage(Me, New CapturedImageEventArgs(Me.GetFileName))
            Me._counter += 1
            If Date.Now >= Me._expireTime Then
                RaiseEvent Expired(Me, EventArgs.Empty)
            End If
        End SyncLock
    End Sub
    Private Function GetFileName() As String
        ' The folder is joined without adding a separator; with counter 42 the name ends in
        ' 00000042.bmp.
        Return Me._folder & Me._counter.ToString("00000000") & ".bmp"
    End Function
    Private Function GetFirstFreeFileName() As Integer
        Dim lastValue As Integer = 0
        Dim dir As New System.IO.DirectoryInfo(Me._folder)
        Dim value As Integer
        For Each fi As System.IO.FileInfo In dir.GetFiles("*.bmp")
            ' Twelve characters is eight digits plus .bmp, so other bitmaps in the folder are
            ' ignored.
            If fi.Name.Length = 12 Then
                value = 0
                If Integer.TryParse(fi.Name.Substring(0, 8), value) Then
                    If value > lastValue Then
                        lastValue = value
                    End If
                End If
            End If
        Next
        ' An empty folder gives 1, and a highest file of 00000007.bmp gives 8.
        lastValue += 1
        Return lastValue
    End Function
    Public Class CapturedImageEventArgs
        Inherits EventArgs
        Private _fileName As String
        Public Sub New(fileName As String)
            Me.FileName = fileName
        End Sub
        Public Property FileName As String
            Get
                Return Me._fileName
            End Get
            Set(value As String)
                Me._fileName = value
            End Set
        End Property
    End Class
End Class
