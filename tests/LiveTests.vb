Imports AxLTMMLib

Public Class LiveTests

    ''' <summary>
    ''' First throws InvalidOperationException when pnlContent holds no capture control, so this
    ''' helper is only called after Live has put one there.
    ''' </summary>
    Private Shared Function Capture(ByVal main As Main) As AxltmmCaptureCtrl
        Return main.pnlContent.Controls.OfType(Of AxltmmCaptureCtrl)().First()
    End Function

    ' File > Show Live Video on the second camera.
    Private Shared Function Live(ByVal ParamArray settings() As String) As Main
        Dim main As Main = Ui.StartMain(settings)
        Ui.Answer(Ui.Press("OK", Sub(dialog) CType(dialog, DevicesList).lstDevices.SelectedIndex = 1))
        main.tsmniShowLiveVideo.PerformClick()
        Return main
    End Function

    ' The still's corner, away from the pattern: its brightness tells the camera's setting, and a
    ' green corner tells where the frame's top left went.
    Private Shared Function Still(ByVal main As Main) As Bitmap
        ' The control ignores the timeout and returns a Bitmap it draws on the spot, so the cast
        ' holds and each call reflects the current size, brightness and rotation.
        Return CType(Capture(main).GetStillPicture(1000), Bitmap)
    End Function

    Private Shared Function Grid(ByVal main As Main, ByVal saveWithImage As Boolean) As Main
        ' A 2 by 2 grid has its middle lines at half the picture's width and height; colour index
        ' 2 is the one the still tests expect to read back as red.
        Ui.Answer(Ui.Press("OK", Sub(dialog)
                                     Dim setup As GridSetup = CType(dialog, GridSetup)
                                     setup.rbtGrid.Checked = True
                                     setup.txtRows.Text = "2"
                                     setup.txtCols.Text = "2"
                                     setup.cboColore.SelectedIndex = 2
                                     setup.chkSaveWithImage.Checked = saveWithImage
                                 End Sub))
        main.tsbtnGrid.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' Live video is expected to hide the picture box, show the camera and size and disable
    ''' OpenRep; the same toolbar button ends it and gives all of that back.
    ''' </summary>
    <Fact>
    Public Sub ShowLiveVideoShowsTheChosenCameraAndAgainTheStill()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   Ui.Wait()
                   Assert.True(Capture(main).Visible)
                   Assert.False(main.PictureBox1.Visible)
                   Assert.Equal("Stand-in Camera 2", main.tsslblDevice.Text)
                   ' 640 by 480 is the first size in the capture control's list, which its
                   ' constructor selects.
                   Assert.Equal("640 x 480", main.tscboFormats.Text)
                   Assert.Equal("Stop Live Video", main.tsmniShowLiveVideo.Text)
                   Assert.False(main.OpenRep.Enabled)
                   main.tsbtnShowLiveVideo.PerformClick()
                   Assert.False(Capture(main).Visible)
                   Assert.True(main.PictureBox1.Visible)
                   Assert.Equal("", main.tsslblDevice.Text)
                   Assert.True(main.OpenRep.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub ACaptureSizeRestartsThePreviewAtThatSize()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   ' Index 3 is the fourth size in the capture control's list, 1280 by 720.
                   main.tscboFormats.SelectedIndex = 3
                   Assert.Equal(New Size(1280, 720), Still(main).Size)
                   ' The third argument is xUnit's precision in decimal places: 1280 / 720 =
                   ' 1.777… rounds to 1.8, so the control's shape has to match the frame's to one
                   ' decimal.
                   Assert.Equal(1280 / 720, Capture(main).Width / Capture(main).Height, 1)
               End Sub)
    End Sub

    <Fact>
    Public Sub CameraSettingsChangeTheFrames()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   ' In a 640 by 480 frame, (630, 5) lies in the plain background, clear of the 80
                   ' by 60 green corner, the ball's band from y 180 to 300 and the text line; at
                   ' brightness 0 the background is (96, 96, 128), whose HSL brightness is (128 +
                   ' 96) / 2 / 255 ≈ 0.44.
                   Dim before As Single = Still(main).GetPixel(630, 5).GetBrightness()
                   ' The camera's settings dialog holds a single trackbar, so the first one found
                   ' is it; 100 is its maximum.
                   Ui.Answer(Ui.Press("OK", Sub(dialog) Ui.Find(Of TrackBar)(dialog, Function(t) True).Value = 100))
                   main.tsbtnSettings.PerformClick()
                   ' At 100 the level is 196 and the background (196, 196, 228), brightness (228 +
                   ' 196) / 2 / 255 ≈ 0.83, well over 0.44 + 0.2.
                   Assert.True(Still(main).GetPixel(630, 5).GetBrightness() > before + 0.2)
               End Sub)
    End Sub

    ''' <summary>
    ''' With the grid set to be saved with the image, the captured picture is expected to carry the
    ''' grid's lines at the frame's size.
    ''' </summary>
    <Fact>
    Public Sub CaptureImageMakesTheFrameThePictureWithTheGridDrawnIn()
        Ui.Run(Sub()
                   Dim main As Main = Grid(Live(), True)
                   main.tsbtnCaptureImage.PerformClick()
                   Assert.True(main.PictureBox1.Visible)
                   Assert.Equal(New Size(640, 480), main.PictureBox1.Image.Size)
                   Dim saved As String = Path.Combine(Path.GetTempPath(), "quarania-still.bmp")
                   main.PictureBox1.Image.Save(saved)
                   Using still As New Bitmap(saved)
                       ' x = 320 is half the 640 width, on the 2 by 2 grid's middle column line,
                       ' and y = 100 keeps the point above the ball's band.
                       Assert.Equal(Color.Red.ToArgb(), still.GetPixel(320, 100).ToArgb())
                   End Using
               End Sub)
    End Sub

    Private Shared Function Folder() As String
        ' Each call starts from an emptied folder, so counts and numbers see only this test's
        ' files.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "quarania-captures")
        If Directory.Exists(path) Then Directory.Delete(path, True)
        Directory.CreateDirectory(path)
        ' An empty 00000005.bmp makes 5 the highest number already there, so the first capture is
        ' expected to be 00000006.bmp.
        File.WriteAllText(IO.Path.Combine(path, "00000005.bmp"), "")
        ' notes.bmp has no number and, not starting with 0, stays outside the "0*.bmp" searches
        ' the tests make.
        File.WriteAllText(IO.Path.Combine(path, "notes.bmp"), "")
        Return path
    End Function

    ''' <summary>
    ''' Only the folder, interval and stop fields are filled in, so both units stay as the dialog
    ''' opens with them.
    ''' </summary>
    Private Shared Sub CaptureImages(ByVal main As Main, ByVal folder As String, ByVal stopAfter As String, Optional ByVal interval As String = "3")
        Ui.Answer(Ui.Press("OK", Sub(dialog)
                                     Dim setup As CaptureImagesSetup = CType(dialog, CaptureImagesSetup)
                                     setup.txtFolder.Text = folder
                                     setup.txtInterval.Text = interval
                                     setup.txtStopCapture.Text = stopAfter
                                 End Sub))
        main.tsbtnCaptureImages.PerformClick()
    End Sub

    <Fact>
    Public Sub CaptureImagesNumbersAfterTheHighestAndStopsByItself()
        Ui.Run(Sub()
                   Dim main As Main = Grid(Live(), True)
                   Dim target As String = Folder()
                   ' Stop after "1": the capture is expected to end by itself within the two
                   ' seconds waited below, which the disabled Stop button shows.
                   CaptureImages(main, target, "1")
                   Assert.True(main.tsbtnStop.Enabled)
                   Ui.Wait(2000)
                   Assert.False(main.tsbtnStop.Enabled)
                   Dim files As String() = Directory.GetFiles(target, "0*.bmp").Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
                   ' The count includes the empty 00000005.bmp, so 4 to 7 files means 3 to 6
                   ' captured images over the run.
                   Assert.InRange(files.Length, 4, 7)
                   ' Sorted by name, files(0) is the placeholder 00000005.bmp and files(1) the
                   ' first capture.
                   Assert.Equal("00000006.bmp", files(1))
                   Using first As New Bitmap(IO.Path.Combine(target, files(1)))
                       ' The red grid line has to be in the saved file itself, as the grid was set
                       ' to be saved with the image.
                       Assert.Equal(Color.Red.ToArgb(), first.GetPixel(320, 100).ToArgb())
                   End Using
                   Ui.Wait(500)
                   ' Half a second on, no further file has appeared, so the capture has really
                   ' stopped.
                   Assert.Equal(files.Length, Directory.GetFiles(target, "0*.bmp").Length)
               End Sub)
    End Sub

    ''' <summary>
    ''' Stills are taken beside the window's thread, so while that thread is blocked each one is
    ''' still expected to get a new number.
    ''' </summary>
    <Fact>
    Public Sub CaptureImagesGivesEachImageItsOwnNumberWhileTheWindowIsBusy()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   Dim target As String = Folder()
                   CaptureImages(main, target, "60", "1")
                   Ui.Wait(150)
                   ' Sleep blocks the window's thread for a second while the capture keeps
                   ' running.
                   Threading.Thread.Sleep(1000)
                   Ui.Wait(500)
                   main.tsbtnStop.PerformClick()
                   Ui.Wait(300)
                   Dim numbers As Integer() = Directory.GetFiles(target, "0*.bmp").Select(Function(f) Integer.Parse(IO.Path.GetFileNameWithoutExtension(f))).OrderBy(Function(n) n).ToArray()
                   Assert.True(numbers.Length > 8)
                   ' Enumerable.Range(5, n) is 5, 6, … 5 + n − 1: the placeholder and then the
                   ' captures with no gap and no repeat, so ten files must be numbered 5 to 14.
                   Assert.Equal(Enumerable.Range(5, numbers.Length), numbers)
               End Sub)
    End Sub

    <Fact>
    Public Sub StopEndsTheCaptureAtOnce()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   Dim target As String = Folder()
                   CaptureImages(main, target, "60")
                   Ui.Wait(500)
                   main.tsbtnStop.PerformClick()
                   ' Files are counted right after Stop; 700 ms later the count must be the same
                   ' and single captures possible again.
                   Dim count As Integer = Directory.GetFiles(target).Length
                   Ui.Wait(700)
                   Assert.Equal(count, Directory.GetFiles(target).Length)
                   Assert.True(main.tsbtnCaptureImage.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CaptureImagesSetupChecksItsFieldsAndCountsInItsUnits()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Using setup As New CaptureImagesSetup()
                       setup.Show()
                       ' One reply for each of the three messages that the three OK clicks below
                       ' bring.
                       Ui.Answer(Ui.Reply(), Ui.Reply(), Ui.Reply())
                       setup.txtFolder.Text = "/no/such/folder"
                       ' The folder does not exist.
                       setup.btnOk.PerformClick()
                       setup.txtFolder.Text = Path.GetTempPath()
                       setup.txtInterval.Text = "x"
                       ' The interval is not a number.
                       setup.btnOk.PerformClick()
                       setup.txtInterval.Text = "3"
                       ' Folder and interval now pass; the stop time is still as the dialog opened
                       ' it, which is not valid.
                       setup.btnOk.PerformClick()
                       Ui.Wait()
                       Assert.Equal({"The folder is not valid.", "The capture interval is not valid.", "The stop time is not valid."}, Ui.Shown)
                       setup.cboUnitMeasureCapture.SelectedIndex = 1
                       setup.txtStopCapture.Text = "2"
                       setup.cboUnitMeasureStop.SelectedIndex = 2
                       ' 3 in unit 1 gives 3000, that is 3 × 1000, and 2 in unit 2 gives 7200,
                       ' that is 2 × 3600: Interval and LifeTime each scale by their own unit's
                       ' factor.
                       Assert.Equal(3000, setup.Interval)
                       Assert.Equal(7200, setup.LifeTime)
                       Assert.Equal(Path.GetTempPath(), setup.Folder)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' At 10 frames a second for one second, the AVI's header is checked against what AviWriter
    ''' wrote and patched on Close.
    ''' </summary>
    <Fact>
    Public Sub CaptureVideoRecordsAtTheChosenFrameRateAndTheTimerStopsIt()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   Dim video As String = Path.Combine(Path.GetTempPath(), "quarania-video.avi")
                   File.Delete(video)
                   Ui.Answer(Ui.Press("OK", Sub(dialog)
                                                Dim setup As CaptureVideoSetup = CType(dialog, CaptureVideoSetup)
                                                setup.txtFileName.Text = video
                                                setup.cboFrameRate.Text = "10"
                                                setup.chkUseCompression.Checked = False
                                                setup.txtStopCapture.Text = "1"
                                            End Sub))
                   main.tsbtnCaptureVideo.PerformClick()
                   Ui.Wait(1800)
                   Assert.False(main.tsbtnStop.Enabled)
                   Dim header As Byte() = File.ReadAllBytes(video)
                   Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(header, 0, 4))
                   ' Offset 132 is the stream header's rate, written as the frame rate × 1000 over
                   ' a scale of 1000: 10 × 1000 = 10000.
                   Assert.Equal(10000, BitConverter.ToInt32(header, 132))
                   ' Offset 48 is the main header's frame count, patched on Close; at 10 frames a
                   ' second AviWriter keeps floor(seconds × 10) + 1 frames, 11 after exactly one
                   ' second, and the range allows for the timers' slack.
                   Assert.InRange(BitConverter.ToInt32(header, 48), 8, 14)
                   ' The preview is expected to stay on after the recording ends.
                   Assert.True(Capture(main).Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CaptureVideoSetupChecksItsFields()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Using setup As New CaptureVideoSetup(New AxltmmCaptureCtrl())
                       setup.Show()
                       ' Four replies, one for each message the four OK clicks below bring, in the
                       ' order asserted.
                       Ui.Answer(Ui.Reply(), Ui.Reply(), Ui.Reply(), Ui.Reply())
                       ' The file name starts empty.
                       setup.btnOk.PerformClick()
                       setup.txtFileName.Text = Path.Combine(Path.GetTempPath(), "v.avi")
                       setup.cboFrameRate.SelectedIndex = -1
                       setup.btnOk.PerformClick()
                       setup.cboFrameRate.SelectedIndex = 5
                       setup.cboCodec.SelectedIndex = -1
                       setup.btnOk.PerformClick()
                       ' With compression off the codec is expected to go unchecked, so the stop
                       ' time "x" is the one field left to fail.
                       setup.chkUseCompression.Checked = False
                       setup.txtStopCapture.Text = "x"
                       setup.btnOk.PerformClick()
                       Ui.Wait()
                       Assert.Equal({"The file name is not valid.", "Select a frame rate.", "Select a codec.", "The stop time is not valid."}, Ui.Shown)
                       setup.txtStopCapture.Text = "2"
                       setup.cboUnitMeasureStop.SelectedIndex = 1
                       ' 2 in unit 1 gives 120000, that is 2 × 60000.
                       Assert.Equal(120000, setup.LifeTime)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub GridShowsOverThePictureAndGoesAgain()
        Ui.Run(Sub()
                   Dim main As Main = Grid(Ui.StartMain(), False)
                   Assert.True(main.tsbtnGrid.Checked)
                   ' The grid is its own open form, named with Global because this class has a
                   ' Grid function of its own.
                   Assert.Single(Application.OpenForms.OfType(Of Global.QuaraNia.Grid)())
                   main.tsbtnGrid.PerformClick()
                   Assert.False(main.tsbtnGrid.Checked)
                   Assert.Empty(Application.OpenForms.OfType(Of Global.QuaraNia.Grid)())
               End Sub)
    End Sub

    <Fact>
    Public Sub GridSetupGivesTheChosenGrid()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Dim given As New GridInfo() With {.CircularGrid = True, .Circles = 5, .Color = Color.Cyan, .SaveWithImage = True}
                   Using setup As New GridSetup(given)
                       Dim info As GridInfo = setup.GridInfo
                       Assert.Equal({True, False, True}, {info.CircularGrid, info.RectangularGrid, info.SaveWithImage})
                       Assert.Equal(5, info.Circles)
                       Assert.Equal(Color.Cyan, info.Color)
                   End Using
                   Using setup As New GridSetup(Nothing)
                       ' With Nothing given, there are no settings to hand back.
                       Assert.Null(setup.GridInfo)
                       ' Rows that are no whole number keep the dialog open.
                       setup.Show()
                       setup.rbtGrid.Checked = True
                       setup.txtRows.Text = "two"
                       setup.txtCols.Text = "2"
                       setup.btnOk.PerformClick()
                       Assert.NotEqual(DialogResult.OK, setup.DialogResult)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub FullScreenTakesThePreviewAndAClickGivesItBack()
        Ui.Run(Sub()
                   Dim main As Main = Grid(Live(), False)
                   Dim camera As AxltmmCaptureCtrl = Capture(main)
                   main.tsbtnFullScreen.PerformClick()
                   Assert.IsType(Of FullScreenForm)(camera.Parent)
                   Dim fullScreen As Control = camera.Parent
                   ' A 640x480 frame on the 1280x1024 screen: the full width, centred in height.
                   Dim screen As Rectangle = Windows.Forms.Screen.PrimaryScreen.Bounds
                   ' On a 1280 by 1024 screen the height is 1280 × 3 \ 4 = 960 and the top (1024 −
                   ' 960) \ 2 = 32, so the control fills (0, 32, 1280, 960).
                   Assert.Equal(New Rectangle(0, (screen.Height - screen.Width * 3 \ 4) \ 2, screen.Width, screen.Width * 3 \ 4), camera.RectangleToScreen(camera.ClientRectangle))
                   ' OnClick is protected, so it is called by reflection; the capture control's
                   ' override raises ClickEvent, after which the control is expected back in
                   ' pnlContent.
                   GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(camera, New Object() {EventArgs.Empty})
                   Assert.Same(main.pnlContent, camera.Parent)
                   ' The grid shown over the full screen is let go with it.
                   Dim resize As Object = GetType(Control).GetField("ResizeEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
                   Dim events As ComponentModel.EventHandlerList = GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(fullScreen)
                   Assert.Null(events(resize))
               End Sub)
    End Sub

    <Fact>
    Public Sub RotateLiveTurnsTheFramesUntilUncheckedOrLiveEnds()
        Ui.Run(Sub()
                   Dim main As Main = Live()
                   Assert.True(main.tsbtnRotateLive.Visible)
                   ' (2, 2) is in the frame's 80 by 60 green top-left corner.
                   Assert.Equal(Color.Green.ToArgb(), Still(main).GetPixel(2, 2).ToArgb())
                   Ui.Answer(Ui.Press("OK", Sub(dialog) CType(dialog, FlipRotate).rbtFlipH.Checked = True))
                   main.tsbtnRotateLive.PerformClick()
                   ' With FlipHorizontal set, RotateFlipType is 0 Or RotateNoneFlipX, a mirror
                   ' left to right, so the corner moves to the top right: 639 − 2 = 637.
                   Assert.Equal(Color.Green.ToArgb(), Still(main).GetPixel(637, 2).ToArgb())
                   ' Clicking again unchecks the button, and the frames are expected unturned.
                   main.tsbtnRotateLive.PerformClick()
                   Assert.Equal(Color.Green.ToArgb(), Still(main).GetPixel(2, 2).ToArgb())
                   Ui.Answer(Ui.Press("OK", Sub(dialog) CType(dialog, FlipRotate).rbtFlipV.PerformClick()))
                   main.tsbtnRotateLive.PerformClick()
                   ' With FlipVertical set, RotateFlipType is 0 Xor Rotate180FlipX, the same as
                   ' RotateNoneFlipY, so the corner goes to the bottom left: 479 − 2 = 477.
                   Assert.Equal(Color.Green.ToArgb(), Still(main).GetPixel(2, 477).ToArgb())
                   main.tsbtnShowLiveVideo.PerformClick()
                   Assert.False(main.tsbtnRotateLive.Checked)
                   ' Ending live video is expected to uncheck the button and take the rotate
                   ' filter out of the selected processors, where Find gives -1 for a name that is
                   ' not there.
                   Assert.Equal(-1, Capture(main).SelectedVideoProcessors.Find("Video Rotate Filter"))
               End Sub)
    End Sub

    <Fact>
    Public Sub TheScannerPutsItsPageOnTheClipboardAndTheProgramGoesOn()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' Two OK replies: eztwain's source box then returns 1, and its scan box draws a
                   ' page for the clipboard.
                   Ui.Answer(Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.OK))
                   main.tsmiSelectSourceAndCapture.PerformClick()
                   ' The 1 that the source box returned for a chosen source is what is expected
                   ' under SelSource.
                   Assert.Equal("1", UserSettings.GetValue("SelSource"))
                   Assert.Equal({"Stand-in Scanner", "Scan a page"}, Ui.Shown)
                   ' Mono's clipboard gives no image back, so the picture stays empty.
                   Assert.Null(main.PictureBox1.Image)
                   ' OK on the source box, Cancel on the scan box, which then returns 0, and a
                   ' reply for the error message that follows.
                   Ui.Answer(Ui.Reply(DialogResult.OK), Ui.Reply(DialogResult.Cancel), Ui.Reply())
                   main.CaptureToolStripMenuItem.PerformClick()
                   ' Index 4 counts the two messages of the first capture: the source and scan
                   ' boxes are 2 and 3 here, the error 4.
                   Assert.Equal("The image could not be acquired from the scanner.", Ui.Shown(4))
               End Sub)
    End Sub

    <Fact>
    Public Sub CaptureWithoutASourceSaysToSelectOne()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' Cancel makes the source box return 0, and the second reply answers the
                   ' message asking for a source.
                   Ui.Answer(Ui.Reply(DialogResult.Cancel), Ui.Reply())
                   main.tsmiSelectSourceAndCapture.PerformClick()
                   Assert.Equal({"Stand-in Scanner", "Select the source before capturing."}, Ui.Shown)
               End Sub)
    End Sub

End Class
