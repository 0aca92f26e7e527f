''' <summary>
''' Tests that drive the Main form end to end through the Ui helper. Each test runs inside Ui.Run
''' and starts the form with optional "Key=Value" settings. Answers for any dialog or message box go
''' into a queue with Ui.Answer before the action that raises them, and they are used in the order
''' the dialogs appear. The tests then click menu items, drag on the picture, and check the measure
''' list, the picture's pixels, UserSettings, and the messages that Ui.Shown records.
''' StartWithPicture and Calibrate are setup steps shared by many tests; Calibrate drags on the
''' picture, so it needs a picture imported first.
''' </summary>
Public Class MeasureTests

    ' A ruler: a calibration of 25 mm over a 100-pixel line drawn on a 400-pixel-wide picture box.
    Private Shared Function StartWithPicture(ByVal ParamArray settings() As String) As Main
        ' Settings such as "Cal3=4. Ruler" reach UserSettings before the form starts; slot keys
        ' count from 0 while the labels count from 1.
        Dim main As Main = Ui.StartMain(settings)
        ' Every picture-based test starts from a 400 by 300 picture, and the pixel coordinates and
        ' sizes asserted below rely on it.
        Ui.Import(main, 400, 300)
        Return main
    End Function

    Private Shared Function Calibrate(ByVal main As Main, ByVal length As String, ByVal ParamArray answers() As Action(Of Form)) As Main
        main.AddNewCalibrationToolStripMenuItem.PerformClick()
        ' The answers are queued after the menu click but before the drag, so the length, unit and
        ' name prompts come from the drag. Extra answers follow them, such as the slot number used
        ' when every slot is full.
        Ui.Answer(New Action(Of Form)() {Ui.Type(length), Ui.Type("mm"), Ui.Type("Ruler")}.Concat(answers).ToArray())
        ' A horizontal drag of 100 pixels becomes the calibration line, so 25 gives 0.25 mm per
        ' pixel.
        Ui.Drag(main, New Point(10, 50), New Point(110, 50))
        Ui.Wait()
        Return main
    End Function

    <Fact>
    Public Sub ImportFitsThePictureAndClearsTheMeasures()
        Ui.Run(Sub()
                   Dim main As Main = StartWithPicture()
                   Assert.Equal(New Size(400, 300), main.PictureBox1.Image.Size)
                   ' The picture box keeps the picture's proportions, 400/300 = 1.33 to two
                   ' decimals.
                   Assert.Equal(main.PictureBox1.Width / main.PictureBox1.Height, 400 / 300, 2)
                   ' The box fills the content panel in at least one direction, which is what
                   ' fitting means here.
                   Assert.True(main.PictureBox1.Width = main.pnlContent.ClientSize.Width OrElse main.PictureBox1.Height = main.pnlContent.ClientSize.Height)
                   main.IndicateButton.PerformClick()
                   ' An indication is drawn so that the second import has a measure to clear.
                   Ui.Drag(main, New Point(5, 5), New Point(50, 50))
                   Ui.Import(main, 200, 100)
                   Assert.Equal(New Size(200, 100), main.PictureBox1.Image.Size)
                   Assert.Empty(main.lstMeasures.Items)
                   ' The export question is the only message shown during the second import.
                   Assert.Equal({"Do you want to export the current image first?"}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub ImportCancelledSaysSo()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' Cancel goes to the file dialog, and Reply goes to the message box that
                   ' follows.
                   Ui.Answer(Ui.Press("Cancel"), Ui.Reply())
                   main.ImportImageButton.PerformClick()
                   Assert.Null(main.PictureBox1.Image)
                   Assert.Equal({"No image has been imported."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub FlipRotateTurnsThePictureAndClearsTheMeasures()
        Ui.Run(Sub()
                   Dim main As Main = StartWithPicture()
                   main.IndicateButton.PerformClick()
                   Ui.Drag(main, New Point(5, 5), New Point(50, 50))
                   ' The callback picks rotate and 90 degrees in the dialog before OK is pressed.
                   Ui.Answer(Ui.Press("OK", Sub(dialog)
                                                CType(dialog, FlipRotate).rbtRotate.Checked = True
                                                CType(dialog, FlipRotate).rbt90.Checked = True
                                            End Sub))
                   main.tsbtnRotate.PerformClick()
                   ' A 90-degree turn swaps the sides, so 400 by 300 becomes 300 by 400.
                   Assert.Equal(New Size(300, 400), main.PictureBox1.Image.Size)
                   Assert.Empty(main.lstMeasures.Items)
                   ' The black bar, 4 pixels high at mid height, is a column left of the middle
                   ' after the turn; a horizontal flip moves it right.
                   Assert.Equal(Color.Black.ToArgb(), Pixel(main, 148, 200))
                   Assert.Equal(Color.White.ToArgb(), Pixel(main, 151, 200))
                   ' OK is pressed with the dialog's own choices. Mirroring across a width of 300
                   ' maps x to 299 - x, so column 148 becomes 151 and 151 becomes 148, and the two
                   ' colours swap.
                   Ui.Answer(Ui.Press("OK"))
                   main.tsmniRotate.PerformClick()
                   Assert.Equal(Color.Black.ToArgb(), Pixel(main, 151, 200))
                   Assert.Equal(Color.White.ToArgb(), Pixel(main, 148, 200))
               End Sub)
    End Sub

    ' The picture's pixel, read from a saved copy: libgdiplus crashes on a picture it shows.
    Private Shared Function Pixel(ByVal main As Main, ByVal x As Integer, ByVal y As Integer) As Integer
        ' One fixed temporary file is overwritten on every call.
        Dim saved As String = Path.Combine(Path.GetTempPath(), "quarania-shown.bmp")
        main.PictureBox1.Image.Save(saved, Imaging.ImageFormat.Bmp)
        ' The Using block disposes the loaded bitmap, which frees the file so the next call can
        ' save over it.
        Using picture As New Bitmap(saved)
            Return picture.GetPixel(x, y).ToArgb()
        End Using
    End Function

    <Fact>
    Public Sub FlipRotateWithoutPictureSaysNoData()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' One reply is queued because the only thing expected is the message box.
                   Ui.Answer(Ui.Reply())
                   main.tsmniRotate.PerformClick()
                   Assert.Equal({"There is no data."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewCalibrationMeasuresItsOwnLineAtTheGivenLength()
        Ui.Run(Sub()
                   Dim main As Main = Calibrate(StartWithPicture(), "25")
                   Assert.Equal("1. Ruler", main.SelectCalibration.SelectedItem)
                   ' Slot 1 is stored under key Cal0, and the saved selection index 0 refers to
                   ' the same slot.
                   Assert.Equal("1. Ruler", UserSettings.GetValue("Cal0"))
                   Assert.Equal("mm", UserSettings.GetValue("Unit0"))
                   Assert.Equal("0", UserSettings.GetValue("SelectedCalibration"))
                   Assert.Empty(main.lstMeasures.Items)
                   main.MeasureToolStripMenuItem.PerformClick()
                   ' The calibration line is drawn again and gives back the given 25 mm.
                   Ui.Drag(main, New Point(10, 50), New Point(110, 50))
                   ' A vertical drag of 200 pixels gives 200 × 0.25 = 50 mm, so the scale holds in
                   ' both directions.
                   Ui.Drag(main, New Point(10, 100), New Point(10, 300))
                   Assert.Equal({"1. Length 25 mm", "2. Length 50 mm"}, main.lstMeasures.Items.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub ACalibrationWithNoEmptySlotReplacesTheNamedOne()
        Ui.Run(Sub()
                   ' Keys Cal0 to Cal19 are filled as "1. Slot" to "20. Slot", which leaves no
                   ' empty slot.
                   Dim full As String() = Enumerable.Range(0, 20).Select(Function(i) "Cal" & i & "=" & (i + 1) & ". Slot").ToArray()
                   ' The extra answer "7" names the slot to replace.
                   Dim main As Main = Calibrate(StartWithPicture(full), "25", Ui.Type("7"))
                   Assert.Equal("7. Ruler", main.SelectCalibration.Items(6))
                   ' The slot next to the replaced one stays as it was.
                   Assert.Equal("6. Slot", main.SelectCalibration.Items(5))
               End Sub)
    End Sub

    <Fact>
    Public Sub ALengthThatIsNotANumberLeavesTheCalibrations()
        Ui.Run(Sub()
                   ' "long" cannot be read as a length, so nothing is stored or selected.
                   Dim main As Main = Calibrate(StartWithPicture(), "long")
                   Assert.Equal("1. [Empty]", main.SelectCalibration.Items(0))
                   Assert.Equal(-1, main.SelectCalibration.SelectedIndex)
                   Assert.Empty(main.lstMeasures.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub MeasureRefusesAnEmptySlot()
        Ui.Run(Sub()
                   ' Index 2 is slot 3, and no Cal2 setting is given, so that slot is empty.
                   Dim main As Main = StartWithPicture("SelectedCalibration=2")
                   Ui.Answer(Ui.Reply())
                   main.LinearMeasureToolStripMenuItem.PerformClick()
                   Assert.Equal({"Select a calibration before measuring."}, Ui.Shown)
                   Assert.False(main.RadioButton1.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub PointAddsIndicationsAndTheHundredAndFirstIsRefused()
        Ui.Run(Sub()
                   Dim main As Main = StartWithPicture()
                   main.PointToolStripMenuItem.PerformClick()
                   ' The loop makes 100 drags at x from 1 to 100, and each one adds one
                   ' indication.
                   For i As Integer = 1 To 100
                       Ui.Drag(main, New Point(i, 5), New Point(i, 50))
                   Next
                   Assert.Equal("100. Indication", main.lstMeasures.Items(99))
                   ' The message box takes the button's release.
                   Ui.Answer(Ui.Reply())
                   ' Only the press is sent. The limit is checked there, so no release is needed
                   ' to trigger the refusal.
                   main.PictureBox1_MouseDown(main.PictureBox1, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.Equal(100, main.lstMeasures.Items.Count)
                   Assert.Equal({"No more than 100 objects can be drawn on one image."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheColourAndTheSelectedMeasureShowOnThePicture()
        Ui.Run(Sub()
                   Dim main As Main = Calibrate(StartWithPicture(), "25")
                   main.MeasureToolStripMenuItem.PerformClick()
                   ' The line runs 360 pixels across the picture box.
                   Ui.Drag(main, New Point(20, 200), New Point(380, 200))
                   main.RedToolStripMenuItem.PerformClick()
                   ' This counts exact red pixels while no measure is selected.
                   Dim thin As Integer = RedPixels(main)
                   main.lstMeasures.SelectedIndex = 0
                   ' Integer division sets the bar: a thin count of 400 needs more than 400 × 3 \
                   ' 2 = 600.
                   Assert.True(RedPixels(main) > thin * 3 \ 2, "the selected measure is drawn thicker")
                   ' More than 300 red pixels means most of the 360-pixel line was drawn in red.
                   Assert.True(thin > 300)
               End Sub)
    End Sub

    Private Shared Function RedPixels(ByVal main As Main) As Integer
        ' DrawToBitmap captures the box at its shown size, together with the measures drawn on it.
        Using shot As New Bitmap(main.PictureBox1.Width, main.PictureBox1.Height)
            main.PictureBox1.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
            Return Ui.Pixels(shot, Function(c) c.ToArgb() = Color.Red.ToArgb())
        End Using
    End Function

    <Fact>
    Public Sub DeleteTheMiddleOfThreeKeepsListAndObjectsInStep()
        Ui.Run(Sub()
                   Dim main As Main = Calibrate(StartWithPicture(), "25")
                   main.MeasureToolStripMenuItem.PerformClick()
                   ' Drags of 40, 80 and 120 pixels give 10, 20 and 30 mm at 0.25 mm per pixel.
                   Ui.Drag(main, New Point(10, 100), New Point(50, 100))
                   Ui.Drag(main, New Point(10, 150), New Point(90, 150))
                   Ui.Drag(main, New Point(10, 200), New Point(130, 200))
                   main.lstMeasures.SelectedIndex = 1
                   main.Delete.PerformClick()
                   ' The remaining items are renumbered, so the 30 mm line becomes item 2.
                   Assert.Equal({"1. Length 10 mm", "2. Length 30 mm"}, main.lstMeasures.Items.Cast(Of String)())
                   ' The private Objects field holds the drawn points as a 2-D array read by
                   ' reflection. After the delete, row 1 must hold the third line.
                   Dim objects As Point(,) = GetType(Main).GetField("Objects", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
                   ' (130, 200) is the third line's end point, so its row has moved up into the
                   ' deleted row's place.
                   Assert.Equal(New Point(130, 200), objects(1, 1))
                   main.DeleteAll.PerformClick()
                   Assert.Empty(main.lstMeasures.Items)
               End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingACalibrationClearsTheMeasuresAndIsSelectedAtTheNextStart()
        Ui.Run(Sub()
                   Dim main As Main = StartWithPicture("Cal3=4. Ruler", "Scale3=100", "Unit3=mm")
                   main.IndicateButton.PerformClick()
                   Ui.Drag(main, New Point(5, 5), New Point(50, 50))
                   ' Index 3 picks slot 4, which the settings filled with a scale and a unit.
                   Ui.Choose(main, 3)
                   Assert.Empty(main.lstMeasures.Items)
                   main.Close()
                   ' Setting the My.Forms default instance to Nothing makes the next access build
                   ' a new Main, which acts as a fresh start.
                   Global.QuaraNia.My.MyProject.Forms.Main = Nothing
                   main = Global.QuaraNia.My.MyProject.Forms.Main
                   main.Show()
                   ' The new form restores the choice saved when slot 4 was chosen.
                   Assert.Equal("4. Ruler", main.SelectCalibration.SelectedItem)
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveCalibrationsEmptiesTheCheckedSlots()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain("Cal3=4. Ruler", "Scale3=100", "Unit3=mm")
                   ' The flag starts as True, so the assertion also fails if the dialog callback
                   ' never runs.
                   Dim emptyEnabled As Boolean = True
                   Ui.Answer(Ui.Press("OK", Sub(dialog)
                                                ' CheckBox1 belongs to slot 1, which is empty and so
                                                ' cannot be checked. CheckBox4 belongs to slot 4,
                                                ' the filled slot.
                                                emptyEnabled = Ui.Find(Of CheckBox)(dialog, Function(c) c.Name = "CheckBox1").Enabled
                                                Ui.Find(Of CheckBox)(dialog, Function(c) c.Name = "CheckBox4").Checked = True
                                            End Sub))
                   main.RemoveCalibrationToolStripMenuItem.PerformClick()
                   Assert.False(emptyEnabled)
                   Assert.Equal("4. [Empty]", main.SelectCalibration.Items(3))
                   Assert.Equal("4. [Empty]", UserSettings.GetValue("Cal3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RemoveCalibrationsWithNoneCheckedAsksForOne()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain("Cal3=4. Ruler", "Scale3=100", "Unit3=mm")
                   ' OK is pressed with nothing checked, the warning gets its reply, and the
                   ' dialog, shown again, is then cancelled.
                   Ui.Answer(Ui.Press("OK"), Ui.Reply(), Ui.Press("Cancel"))
                   main.RemoveCalibrationToolStripMenuItem.PerformClick()
                   Assert.Equal({"Select at least one calibration."}, Ui.Shown)
                   ' A cancelled removal leaves the slot filled.
                   Assert.Equal("4. Ruler", main.SelectCalibration.Items(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameKeepsTheNumberOfTheSelectedCalibration()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain("Cal3=4. Ruler", "Scale3=100", "Unit3=mm", "SelectedCalibration=3")
                   Dim offered As String = Nothing
                   Ui.Answer(Ui.Press("OK", Sub(box)
                                                ' The text box offers the name without its "4. "
                                                ' number.
                                                offered = Ui.Find(Of TextBox)(box, Function(t) True).Text
                                                Ui.Find(Of TextBox)(box, Function(t) True).Text = "Scale bar"
                                            End Sub))
                   main.RenameCalibrationsToolStripMenuItem.PerformClick()
                   Assert.Equal("Ruler", offered)
                   ' The new name keeps the slot's number in front.
                   Assert.Equal("4. Scale bar", main.SelectCalibration.SelectedItem)
                   Assert.Equal("4. Scale bar", UserSettings.GetValue("Cal3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub RenameAnEmptySlotSaysToSelectACalibration()
        Ui.Run(Sub()
                   ' No Cal0 setting is given, so the selected slot 1 is empty.
                   Dim main As Main = Ui.StartMain("SelectedCalibration=0")
                   Ui.Answer(Ui.Reply())
                   main.RenameCalibrationsToolStripMenuItem.PerformClick()
                   Assert.Equal({"Select a calibration to rename first."}, Ui.Shown)
               End Sub)
    End Sub

End Class
