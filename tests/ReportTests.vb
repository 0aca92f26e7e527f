Imports System.Drawing.Printing
Imports System.Globalization

Public Class ReportTests
    ''' <summary>
    ''' Three calibrations are set up in slots 3, 4 and 6 (keys 2, 3 and 5), with slot 4 selected.
    ''' The tests that reopen a report compare against these values.
    ''' </summary>
    Private Shared ReadOnly Calibrations As String() = {"Cal2=3. Small", "Scale2=10", "Unit2=mm", "Cal3=4. Ruler", "Scale3=100", "Unit3=mm", "Cal5=6. Wide", "Scale5=50", "Unit5=cm", "SelectedCalibration=3"}

    ' A report with fields, a comment of two lines, two lengths and an indication, in red.
    Private Shared Function Measured(ByVal ParamArray settings() As String) As Main
        ' The shared calibrations come first, and each test's extra settings are appended after
        ' them.
        Dim main As Main = Ui.StartMain(Calibrations.Concat(settings).ToArray())
        Ui.Import(main, 400, 300)
        main.txtTitle.Text = "Sample"
        main.txtDate.Text = "01/02/2026"
        main.txtOperator.Text = "Ann"
        main.txtAuxiliary.Text = "Lot 7"
        main.txtComments.Text = "first line" & vbCrLf & "second line"
        main.MeasureToolStripMenuItem.PerformClick()
        Ui.Drag(main, New Point(10, 50), New Point(110, 50))
        Ui.Drag(main, New Point(10, 80), New Point(60, 80))
        main.PointToolStripMenuItem.PerformClick()
        Ui.Drag(main, New Point(200, 200), New Point(150, 150))
        ' Red is chosen after drawing. The round-trip test then expects the private colour field
        ' to read 2.
        main.RedToolStripMenuItem.PerformClick()
        Return main
    End Function

    Private Shared Function Saved(ByVal main As Main) As String
        Dim report As String = Path.Combine(Path.GetTempPath(), "quarania-report.asa")
        ' Deleting the file first means the checks below read only what this save writes.
        File.Delete(report)
        ' The file chooser gets the path, and the confirmation message gets its reply.
        Ui.Answer(Ui.ChooseFile(report), Ui.Reply())
        main.SaveReport.PerformClick()
        Return report
    End Function

    Private Shared Function Reopened(ByVal report As String, ByVal ParamArray answers() As Action(Of Form)) As Main
        Global.QuaraNia.My.MyProject.Forms.Main.Close()
        ' Clearing the default instance makes the next access build a fresh Main, so nothing is
        ' carried over from the form that saved.
        Global.QuaraNia.My.MyProject.Forms.Main = Nothing
        Dim main As Main = Global.QuaraNia.My.MyProject.Forms.Main
        main.Show()
        ' Messages from earlier steps are cleared, so Ui.Shown afterwards holds only what opening
        ' raised.
        Ui.Shown.Clear()
        ' The file choice comes first, followed by the caller's replies to the prompts raised
        ' during opening.
        Ui.Answer(New Action(Of Form)() {Ui.ChooseFile(report)}.Concat(answers).ToArray())
        main.OpenMenu.PerformClick()
        Return main
    End Function

    <Fact>
    Public Sub ASavedReportComesBackWhole()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   ' The measure texts are taken before saving so they can be compared after
                   ' reopening.
                   Dim measures As String() = main.lstMeasures.Items.Cast(Of String)().ToArray()
                   Dim report As String = Saved(main)
                   Assert.Equal({"The report has been saved."}, Ui.Shown)
                   main = Reopened(report)
                   Assert.Empty(Ui.Shown)
                   Assert.Equal({"Sample", "01/02/2026", "Ann", "Lot 7"}, {main.txtTitle.Text, main.txtDate.Text, main.txtOperator.Text, main.txtAuxiliary.Text})
                   Assert.Equal({"first line", "second line"}, main.txtComments.Lines)
                   Assert.Equal(3, measures.Length)
                   Assert.Equal(measures, main.lstMeasures.Items.Cast(Of String)())
                   Assert.Equal(New Size(400, 300), main.PictureBox1.Image.Size)
                   Assert.Equal("4. Ruler", main.SelectCalibration.SelectedItem)
                   Assert.Equal(2, GetType(Main).GetField("colour", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main))
                   ' Measuring goes on where the report left it, on the same scale.
                   Ui.Drag(main, New Point(10, 50), New Point(110, 50))
                   ' A repeat of the first drag adds a fourth item with the same text: "1. Length
                   ' …" becomes "4. Length …", so the scale came back unchanged.
                   Assert.Equal("4" & measures(0).Substring(1), main.lstMeasures.Items(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub DifferingCalibrationsAreAskedAbout()
        Ui.Run(Sub()
                   Dim report As String = Saved(Measured())
                   ' Now slots 3, 4 and 6 hold other calibrations than the report's; 4 is in use.
                   UserSettings.SetValue("Cal2", "3. Tiny")
                   UserSettings.SetValue("Scale3", "200")
                   UserSettings.SetValue("Cal5", "6. Narrow")
                   ' The replies are taken in the order of the prompts: Yes replaces slot 3, No
                   ' keeps slot 4, No for the in-use question keeps the measurements on the
                   ' report's calibration, and No keeps slot 6.
                   Dim main As Main = Reopened(report, Ui.Reply(DialogResult.Yes), Ui.Reply(DialogResult.No), Ui.Reply(DialogResult.No), Ui.Reply(DialogResult.No))
                   Assert.Equal({"Replace the calibration 3. Tiny with the report's calibration 3. Small",
                                 "Replace the calibration 4. Ruler with the report's calibration 4. Ruler",
                                 "The report was measured with this calibration. Delete its measurements? (No takes the report's calibration)",
                                 "Replace the calibration 6. Narrow with the report's calibration 6. Wide"}, Ui.Shown)
                   Assert.Equal({"3. Small", "4. Ruler", "6. Narrow"}, {main.SelectCalibration.Items(2), main.SelectCalibration.Items(3), main.SelectCalibration.Items(5)})
                   ' Answering No to deleting the measurements brings back the report's scale of
                   ' 100 for slot 4.
                   Assert.Equal("100", UserSettings.GetValue("Scale3"))
                   Assert.Equal(3, main.lstMeasures.Items.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub DroppingTheMeasuresKeepsTheCurrentCalibrationInUse()
        Ui.Run(Sub()
                   Dim report As String = Saved(Measured())
                   UserSettings.SetValue("Scale3", "200")
                   ' The replies are No to replacing slot 4 and then Yes to deleting its
                   ' measurements, so the current scale of 200 stays.
                   Dim main As Main = Reopened(report, Ui.Reply(DialogResult.No), Ui.Reply(DialogResult.Yes))
                   Assert.Empty(main.lstMeasures.Items)
                   Assert.Equal("200", UserSettings.GetValue("Scale3"))
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWithoutPictureSaysNoData()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   Dim report As String = Path.Combine(Path.GetTempPath(), "quarania-empty.asa")
                   File.Delete(report)
                   Ui.Answer(Ui.ChooseFile(report), Ui.Reply())
                   main.SaveAsMenu.PerformClick()
                   Assert.Equal({"There is no data."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub ExportImageWritesThePictureWithItsMeasures()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   Dim exported As String = Path.Combine(Path.GetTempPath(), "quarania-export.bmp")
                   File.Delete(exported)
                   Ui.Answer(Ui.ChooseFile(exported))
                   main.ExportImageButton.PerformClick()
                   Using image As New Bitmap(exported)
                       Assert.Equal(New Size(400, 300), image.Size)
                       ' The box may be smaller than the image, so a point on the box is scaled
                       ' up. The midpoint (60, 50) of the first line, with a box 200 pixels wide,
                       ' becomes image pixel (120, 100).
                       Dim scale As Single = 400 / main.PictureBox1.Width
                       Assert.Equal(Color.Red.ToArgb(), image.GetPixel(CInt(60 * scale), CInt(50 * scale)).ToArgb())
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub MeasurementsToTableWritesTheFieldsAndOneRowAMeasure()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   Dim table As String = Path.Combine(Path.GetTempPath(), "quarania-table.csv")
                   File.Delete(table)
                   Ui.Answer(Ui.ChooseFile(table))
                   main.Button1.PerformClick()
                   ' Fields are separated by the current culture's list separator, such as a comma
                   ' or a semicolon.
                   Dim s As String = CultureInfo.CurrentCulture.TextInfo.ListSeparator
                   ' Item 1 reads "2. Length X mm", and the third space-separated word is the
                   ' length X.
                   Dim length As String = main.lstMeasures.Items(1).Split(" "c)(2)
                   Assert.Equal({"Title:" & s & "Sample", "Date:" & s & "01/02/2026", "Operator:" & s & "Ann", "Auxiliary:" & s & "Lot 7"}, File.ReadAllLines(table).Take(4))
                   ' The fifth line is not checked here. The lines after it must be exactly the
                   ' second length's row and the indication's row.
                   Assert.Equal({String.Join(s, "2", "Length", length, "mm"), "3" & s & "Indication"}, File.ReadAllLines(table).Skip(5))
               End Sub)
    End Sub

    <Fact>
    Public Sub MeasurementsToTableWithoutMeasuresSaysNoData()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   Ui.Answer(Ui.Reply())
                   main.MeasurementsToTableToolStripMenuItem.PerformClick()
                   Assert.Equal({"There is no data."}, Ui.Shown)
               End Sub)
    End Sub

    ' The colour of the report's measures.
    Private Shared ReadOnly Red As Func(Of Color, Boolean) = Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60

    Private Shared Function Printed(ByVal main As Main) As PreviewPageInfo()
        ' PreviewPrintController renders each page to an image instead of sending it to a printer,
        ' and GetPreviewPageInfo returns those images.
        Dim preview As New PreviewPrintController()
        main.PrintDocument1.PrintController = preview
        ' OK is pressed in the print dialog that opens first.
        Ui.Answer(Ui.Press("OK"))
        main.PrintRe.PerformClick()
        Return preview.GetPreviewPageInfo()
    End Function

    Private Shared Function Pixels(ByVal page As PreviewPageInfo, ByVal match As Func(Of Color, Boolean)) As Integer
        Return Ui.Pixels(CType(page.Image, Bitmap), match)
    End Function

    <Fact>
    Public Sub PrintPutsTheImageWithItsMeasuresOnTheFirstPageOnly()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   ' Sixty comment lines overflow the first page, which forces a second page.
                   main.txtComments.Text = String.Join(vbCrLf, Enumerable.Range(1, 60).Select(Function(i) "comment line " & i))
                   Dim pages As PreviewPageInfo() = Printed(main)
                   Assert.True(pages.Length >= 2)
                   Assert.True(Pixels(pages(0), Red) > 20)
                   Assert.Equal(0, Pixels(pages(1), Red))
                   ' The second page has no red, but it has dark text pixels from the comments.
                   Assert.True(Pixels(pages(1), Function(c) c.GetBrightness() < 0.5) > 100)
                   ' A second printout starts again from the first page.
                   Assert.True(Pixels(Printed(main)(0), Red) > 20)
               End Sub)
    End Sub

    ' Prints on the PDF printer that .ci/run sets up and gives page 1 as cups-pdf wrote it. Under
    ' Mono a page is written out only after PrintPage has returned.
    Private Shared Function PrintedOnPaper(ByVal main As Main) As Bitmap
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' The files already present are listed so the new PDF can be told apart.
        Dim before As String() = If(Directory.Exists(folder), Directory.GetFiles(folder), New String() {})
        Ui.Answer(Ui.Press("OK"))
        main.PrintRe.PerformClick()
        Dim pdf As String = Nothing
        Dim length As Long = -1
        ' The loop checks every 500 ms for up to 60 tries. It treats the PDF as finished once its
        ' size is the same on two checks in a row.
        For attempt As Integer = 1 To 60
            Ui.Wait(500)
            If pdf Is Nothing AndAlso Directory.Exists(folder) Then pdf = Directory.GetFiles(folder).Except(before).FirstOrDefault()
            If pdf IsNot Nothing AndAlso New FileInfo(pdf).Length = length Then Exit For
            If pdf IsNot Nothing Then length = New FileInfo(pdf).Length
        Next
        Dim png As String = Path.Combine(Path.GetTempPath(), "quarania-page.png")
        ' gs renders only page 1 as a PNG at 100 dots per inch.
        Using gs As Diagnostics.Process = Diagnostics.Process.Start("gs", "-q -dSAFER -dBATCH -dNOPAUSE -sDEVICE=png16m -r100 -dFirstPage=1 -dLastPage=1 -sOutputFile=" & png & " """ & pdf & """")
            gs.WaitForExit()
        End Using
        Using page As New Bitmap(png)
            ' The copy is made so the PNG file is released when the loaded page is disposed.
            Return New Bitmap(page)
        End Using
    End Function

    <Fact>
    Public Sub APrintedPageKeepsThePictureAndItsMeasures()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   ' Four printouts in a row must each still carry the red measures.
                   For i As Integer = 1 To 4
                       Assert.True(Ui.Pixels(PrintedOnPaper(main), Red) > 20)
                   Next
                   ' After a save and reopen, the restored report must print its measures too.
                   main = Reopened(Saved(main))
                   Assert.True(Ui.Pixels(PrintedOnPaper(main), Red) > 20)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintWithoutPictureSaysSo()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   Ui.Answer(Ui.Reply())
                   main.PrintToolStripMenuItem.PerformClick()
                   Assert.Equal({"There is no image to print."}, Ui.Shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub ANewPrintLogoIsKeptAndPrinted()
        Ui.Run(Sub()
                   Dim main As Main = Measured()
                   Dim logo As String = Path.Combine(Path.GetTempPath(), "quarania-logo.bmp")
                   ' A solid blue logo of 60 by 30 pixels is easy to count on the printed page.
                   Using picture As New Bitmap(60, 30)
                       Using g As Graphics = Graphics.FromImage(picture)
                           g.Clear(Color.Blue)
                       End Using
                       picture.Save(logo, Imaging.ImageFormat.Bmp)
                   End Using
                   Ui.Answer(Ui.ChooseFile(logo))
                   main.ChangePrintLogoToolStripMenuItem.PerformClick()
                   Assert.Equal(logo, UserSettings.GetValue("LogoPath"))
                   ' More than 50 blue pixels on page 1 show that the new logo was printed.
                   Assert.True(Pixels(Printed(main)(0), Function(c) c.B > 200 AndAlso c.R < 60 AndAlso c.G < 60) > 50)
               End Sub)
    End Sub

End Class
