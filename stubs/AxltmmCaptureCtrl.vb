' Stand-in for LEAD's Multimedia capture control (AxLTMMLib.AxltmmCaptureCtrl) with a camera
' behind it, which this machine does not have. It offers two cameras, a few frame sizes, two
' compressors and a rotate filter through LTMMLib's interfaces; its frames are drawn: a moving
' pattern with the camera's name, the size and the time. The preview shows them on the control, a
' still is the current frame, and a capture records them at FrameRate into TargetFile as an
' uncompressed AVI until StopCapture.
Imports System.ComponentModel
Imports System.IO
Imports LTMMLib

Namespace AxLTMMLib

    Public Class AxltmmCaptureCtrl
        Inherits Control
        Implements ISupportInitialize

        ' The mode StartCapture is given for the preview alone; any other mode records.
        Private Const PREVIEW_MODE As Integer = 6
        Private Const DEFAULT_FRAME_RATE As Double = 15

        Private ReadOnly _videoDevices As New Devices("Stand-in Camera 1", "Stand-in Camera 2")
        Private ReadOnly _audioDevices As New Devices("Stand-in Microphone")
        Private ReadOnly _sizes As New CaptureSizes(New Size(640, 480), New Size(320, 240), New Size(800, 600), New Size(1280, 720))
        Private ReadOnly _videoCompressors As New Compressors("DV Video Encoder", "MJPEG Compressor")
        Private ReadOnly _audioCompressors As New Compressors("PCM")
        Private ReadOnly _videoProcessors As New Processors()
        Private ReadOnly _selectedVideoProcessors As New Processors()
        Private ReadOnly _selectedAudioProcessors As New Processors()
        Private ReadOnly _timer As New Timer()
        Private ReadOnly _started As Date = Date.Now
        Private _brightness As Integer
        Private _running As Boolean
        Private _recording As AviWriter

        Public Event ClickEvent As EventHandler

        Public Sub New()
            _videoProcessors.Add(New LMVRotateLib.LMVRotate(), 0)
            _sizes.Selection = 0
            AddHandler _timer.Tick, AddressOf Timer_Tick
        End Sub

        Public Property OcxState As AxHost.State
        Public Property Preview As Boolean
        Public Property TargetFile As String
        Public Property TargetFormat As Integer
        Public Property FrameRate As Double = DEFAULT_FRAME_RATE

        ' A plain video stream: not the MPEG-2 program stream the program handles apart.
        Public ReadOnly Property VideoCaptureStreamType As String
            Get
                Return "{E436EB7D-524F-11CE-9F53-0020AF0BA770}"
            End Get
        End Property

        Public ReadOnly Property VideoDevices As IltmmDevices
            Get
                Return _videoDevices
            End Get
        End Property

        Public ReadOnly Property AudioDevices As IltmmDevices
            Get
                Return _audioDevices
            End Get
        End Property

        Public ReadOnly Property VideoCaptureSizes As IltmmCaptureSizes
            Get
                Return _sizes
            End Get
        End Property

        Public ReadOnly Property VideoCompressors As IltmmCompressors
            Get
                Return _videoCompressors
            End Get
        End Property

        Public ReadOnly Property AudioCompressors As IltmmCompressors
            Get
                Return _audioCompressors
            End Get
        End Property

        Public ReadOnly Property VideoProcessors As IltmmProcessors
            Get
                Return _videoProcessors
            End Get
        End Property

        Public ReadOnly Property SelectedVideoProcessors As IltmmProcessors
            Get
                Return _selectedVideoProcessors
            End Get
        End Property

        Public ReadOnly Property SelectedAudioProcessors As IltmmProcessors
            Get
                Return _selectedAudioProcessors
            End Get
        End Property

        ''' <summary>
        ''' ReadyCapture does nothing in this stub, while the LEAD control readies its capture graph
        ''' for the given mode before StartCapture.
        ''' </summary>
        Public Sub ReadyCapture(ByVal mode As Integer)
        End Sub

        Public Sub StartCapture(ByVal mode As Integer)
            If _videoDevices.Selection = -1 Then Throw New InvalidOperationException("No video device selected")
            If mode <> PREVIEW_MODE Then
                ' TargetFormat and the compressor lists play no part here: the recording is always
                ' AviWriter's uncompressed AVI, unlike the LEAD control, which writes the target
                ' format through the selected compressor.
                _recording = New AviWriter(TargetFile, GetRate(), GetFrame().Size)
            End If
            _running = True
            _timer.Interval = CInt(Math.Max(10, 1000 / GetRate()))
            _timer.Start()
            Timer_Tick(Me, EventArgs.Empty)
        End Sub

        Public Sub StopCapture()
            _timer.Stop()
            _running = False
            If _recording IsNot Nothing Then
                _recording.Close()
                _recording = Nothing
            End If
            Invalidate()
        End Sub

        ''' <summary>
        ''' The timeout is ignored and a frame is drawn at once, whereas the LEAD control waits up
        ''' to that many milliseconds for one from the device.
        ''' </summary>
        Public Function GetStillPicture(ByVal timeOut As Integer) As Image
            Return GetFrame()
        End Function

        ''' <summary>
        ''' Format, quality, flags and timeout are ignored and the file is always a plain BMP,
        ''' whereas the LEAD control saves in the format and quality it is given.
        ''' </summary>
        Public Sub SaveStillBitmap(ByVal fileName As String, ByVal format As Integer, ByVal quality As Integer, ByVal flags As Integer, ByVal timeOut As Integer)
            Using frame As Bitmap = GetFrame()
                frame.Save(fileName, Imaging.ImageFormat.Bmp)
            End Using
        End Sub

        ' The camera's one dialog, whatever is asked: its brightness, which the frames use.
        Public Sub ShowDialog(ByVal dialog As Integer, ByVal hWnd As IntPtr)
            Using settings As New Form(), brightness As New TrackBar(), ok As New Button()
                settings.Text = _videoDevices.Item(_videoDevices.Selection).FriendlyName
                settings.FormBorderStyle = FormBorderStyle.FixedDialog
                settings.ClientSize = New Size(260, 90)
                brightness.SetBounds(10, 10, 240, 40)
                brightness.Minimum = -100
                brightness.Maximum = 100
                brightness.TickFrequency = 20
                brightness.Value = _brightness
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(175, 55, 75, 25)
                settings.Controls.AddRange(New Control() {brightness, ok})
                settings.AcceptButton = ok
                If settings.ShowDialog() = DialogResult.OK Then _brightness = brightness.Value
            End Using
        End Sub

        Private Function GetRate() As Double
            If FrameRate > 0 Then Return FrameRate
            Return DEFAULT_FRAME_RATE
        End Function

        ' The current frame at the selected size, after the selected video processors.
        Private Function GetFrame() As Bitmap
            ' Stills are also taken from the thread pool (CaptureImages), beside the painting.
            SyncLock _timer
                Return DrawFrame()
            End SyncLock
        End Function

        Private Function DrawFrame() As Bitmap
            Dim size As ltmmCaptureSize = _sizes.Item(_sizes.Selection)
            Dim seconds As Double = (Date.Now - _started).TotalSeconds
            Dim frame As New Bitmap(size.Width, size.Height)
            Dim level As Integer = Math.Max(0, Math.Min(255, 96 + _brightness))
            Using g As Graphics = Graphics.FromImage(frame)
                g.Clear(Color.FromArgb(level, level, Math.Min(255, level + 32)))
                Dim diameter As Integer = size.Height \ 4
                Dim x As Integer = CInt((size.Width - diameter) * (0.5 + 0.5 * Math.Sin(seconds * 2)))
                g.FillEllipse(Brushes.Orange, x, (size.Height - diameter) \ 2, diameter, diameter)
                g.FillRectangle(Brushes.Green, 0, 0, size.Width \ 8, size.Height \ 8)
                Dim device As String = _videoDevices.Item(Math.Max(0, _videoDevices.Selection)).FriendlyName
                g.DrawString(String.Format("{0}  {1} x {2}  {3:HH:mm:ss.fff}", device, size.Width, size.Height, Date.Now), SystemFonts.DefaultFont, Brushes.White, 4, size.Height - 20)
            End Using
            For i As Integer = 0 To _selectedVideoProcessors.Count - 1
                Dim rotate As LMVRotateLib.LMVRotate = TryCast(_selectedVideoProcessors.Item(i), LMVRotateLib.LMVRotate)
                If rotate IsNot Nothing Then
                    ' libgdiplus flips a bitmap in 24 bits only: a copy in 24 bits is turned.
                    Dim drawn As Bitmap = frame
                    frame = drawn.Clone(New Rectangle(Point.Empty, drawn.Size), Imaging.PixelFormat.Format24bppRgb)
                    drawn.Dispose()
                    frame.RotateFlip(rotate.RotateFlipType)
                End If
            Next
            Return frame
        End Function

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
            If _recording IsNot Nothing Then _recording.WriteDueFrames(AddressOf GetFrame)
            If Preview Then Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not _running Then
                e.Graphics.Clear(Color.Black)
                Return
            End If
            Using frame As Bitmap = GetFrame()
                e.Graphics.DrawImage(frame, ClientRectangle)
            End Using
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then StopCapture()
            MyBase.Dispose(disposing)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
