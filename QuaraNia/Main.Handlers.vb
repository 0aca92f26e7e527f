Imports LMVRotateLib

''' <summary>
''' The menu items, toolbar buttons and lists joined to what they do; a menu item and its toolbar
''' twin share one handler.
''' </summary>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' The name under which the capture control lists the rotate filter among its video processors.
    Private Const ROTATE_FILTER As String = "Video Rotate Filter"

#Region "Immagine"

    Private Sub ImportImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImportImageFromFile.Click, ImportImageButton.Click
        ImportImage()
    End Sub

    ''' <summary>
    ''' The dialog is disposed by Using whatever it returns, and only OK changes the picture.
    ''' </summary>
    Private Sub FlipRotate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmniRotate.Click, tsbtnRotate.Click
        ' With no picture there is nothing to turn, so a message is shown instead of the dialog.
        If PictureBox1.Image Is Nothing Then
            MsgBox(Messages.GetMessage("msgNoData"))
            Exit Sub
        End If
        Using frm As New FlipRotate
            If frm.ShowDialog() = DialogResult.OK Then
                ShowPicture(Turned(PictureBox1.Image, frm.Action))
                ' The measures' points belong to the picture as it was.
                DeleteAllObjects()
                ' The box is sized again after the turned picture is shown, since a quarter turn
                ' swaps its width and height.
                RidimensionaPictureBox()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A copy of the image, turned as the action says. libgdiplus frees a picture already drawn
    ''' when it turns it in place, and flips none in 32 bits, so the copy is drawn turned: the
    ''' image's top left, top right and bottom left corners go where the action puts them.
    ''' </summary>
    Private Shared Function Turned(ByVal image As Image, ByVal action As RotateFlipType) As Bitmap
        ' The action is turned into destination corners for DrawImage, which maps the source's top
        ' left, top right and bottom left there and places the fourth corner to match.
        Dim w As Integer = image.Width, h As Integer = image.Height
        Dim corners() As Point
        Select Case action
            Case RotateFlipType.Rotate90FlipNone
                ' Quarter turn clockwise: a 400x300 image gives a 300x400 result, with its top
                ' left at (300,0), top right at (300,400) and bottom left at (0,0).
                corners = {New Point(h, 0), New Point(h, w), New Point(0, 0)}
            Case RotateFlipType.Rotate180FlipNone
                corners = {New Point(w, h), New Point(0, h), New Point(w, 0)}
            Case RotateFlipType.Rotate270FlipNone
                corners = {New Point(0, w), New Point(0, 0), New Point(h, w)}
            Case RotateFlipType.RotateNoneFlipX
                corners = {New Point(w, 0), New Point(0, 0), New Point(w, h)}
            ' Any other action, RotateNoneFlipY among them, is drawn top to bottom: the top edge
            ' lands along the bottom of the result.
            Case Else
                corners = {New Point(0, h), New Point(w, h), New Point(0, 0)}
        End Select
        Dim result As Bitmap
        ' Only the two quarter turns swap width and height. The half turn and the flips keep w by
        ' h.
        If action = RotateFlipType.Rotate90FlipNone OrElse action = RotateFlipType.Rotate270FlipNone Then
            result = New Bitmap(h, w)
        Else
            result = New Bitmap(w, h)
        End If
        ' The Graphics is disposed before the new bitmap is returned. The source image is only
        ' read.
        Using g As Graphics = Graphics.FromImage(result)
            g.DrawImage(image, corners)
        End Using
        Return result
    End Function

    Private Sub SelectSourceAndCapture_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSelectSourceAndCapture.Click, CaptureToolStripMenuItem.Click
        ' CaptureImage runs even when the source choice is cancelled, and it scans whenever a
        ' source was stored before.
        SelectSource()
        CaptureImage()
    End Sub

#End Region

#Region "Misure"

    Private Sub Measure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeasureToolStripMenuItem.Click, LinearMeasureToolStripMenuItem.Click
        LinearMeasure()
    End Sub

    Private Sub Point_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PointToolStripMenuItem.Click, IndicateButton.Click
        Indicate()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        ' Checking one radio button unchecks its partner, which raises this event too. Only the
        ' button becoming checked acts.
        If RadioButton1.Checked Then ActivateMeasure()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then ActivatePointer()
    End Sub

    Private Sub Colour_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BlackToolStripMenuItem.Click, WhiteToolStripMenuItem.Click, RedToolStripMenuItem.Click, BlueToolStripMenuItem.Click, GreenToolStripMenuItem.Click, YellowToolStripMenuItem.Click, MagentaToolStripMenuItem.Click, CyanToolStripMenuItem.Click
        ' The colour is passed as the item's position among MeasurementColour's drop-down items,
        ' so the order of those items decides which index means which colour.
        chooseColour(MeasurementColour.DropDownItems.IndexOf(CType(sender, ToolStripItem)))
    End Sub

    Private Sub lstMeasures_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstMeasures.SelectedIndexChanged
        ' The selected measure is drawn thicker.
        PictureBox1.Refresh()
    End Sub

    ''' <summary>
    ''' The measures after the deleted one move up a place, in the list and in Objects, and are
    ''' numbered again as they are drawn.
    ''' </summary>
    Private Sub Delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Delete.Click
        Dim deleted As Integer = lstMeasures.SelectedIndex
        If deleted = -1 Then Exit Sub
        ' Example: with measures 0 to 3 (MeasureNumber 3) and 1 deleted, slots 2 and 3 move to 1
        ' and 2, their entries become "2." and "3.", and entry 3 is removed. Deleting the last one
        ' runs no pass.
        For s As Integer = deleted To MeasureNumber - 1
            ' All four slots of an object move together: both points, the box size and the type.
            For p As Integer = 0 To 3
                Objects(s, p) = Objects(s + 1, p)
            Next
            ' Only the number before the first period is rewritten, and the rest of the entry text
            ' is kept.
            Dim text As String = lstMeasures.Items(s + 1)
            lstMeasures.Items(s) = (s + 1).ToString() & text.Substring(text.IndexOf("."))
        Next
        ' The list holds exactly MeasureNumber+1 entries, one per object in the same order, so
        ' this index is the last entry.
        lstMeasures.Items.RemoveAt(MeasureNumber)
        MeasureNumber -= 1
        PictureBox1.Refresh()
    End Sub

    Private Sub DeleteAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteAll.Click
        DeleteAllObjects()
    End Sub

#End Region

#Region "Calibrazioni"

    Private Sub SelectCalibration_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SelectCalibration.SelectedIndexChanged
        ' CalibSelected is only ever set True here, never reset, once any calibration has been
        ' picked.
        If SelectCalibration.SelectedIndex <> -1 Then CalibSelected = True
    End Sub

    ''' <summary>
    ''' The user's choice of a calibration, which the next start selects again. The measures were
    ''' taken on another scale, so they go, but for a report being opened.
    ''' </summary>
    Private Sub SelectCalibration_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        UserSettings.SetValue("SelectedCalibration", SelectCalibration.SelectedIndex.ToString())
        If Not LoadingOn Then DeleteAllObjects()
    End Sub

    Private Sub AddNewCalibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddNewCalibrationToolStripMenuItem.Click, AddCalibrationToolStripMenuItem.Click
        If PictureBox1.Image Is Nothing Then
            MsgBox(Messages.GetMessage("msgNoData"))
            Exit Sub
        End If
        ' The line is drawn as a measure is, and EndCalibration takes it on release.
        InCalibrationMode = 1
        PictureBox1.Cursor = Cursors.Cross
        ' MouseDown then records a line object as for a measure, and MouseUp hands it to
        ' EndCalibration because InCalibrationMode is not zero.
        MeasureLineOn = True
        IndicateOn = False
    End Sub

    ''' <summary>
    ''' Asks the real length of the line just drawn, its unit and a name, and stores the calibration
    ''' in the first empty slot, or in the one the user names when none is empty.
    ''' </summary>
    Private Sub EndCalibration()
        ' MouseUp calls this with the line just drawn in slot MeasureNumber. Its points are read
        ' from that slot after the count is lowered, and nothing in this method writes to it.
        Dim line As Integer = MeasureNumber
        ' The line is not kept as a measure.
        MeasureNumber -= 1
        ' A click without a drag returns before calibration mode is turned off, so the next drag
        ' tries again.
        If Objects(line, 0) = Objects(line, 1) Then Exit Sub
        InCalibrationMode = 0
        ' The radio buttons decide which tool comes back.
        If RadioButton1.Checked Then ActivateMeasure() Else ActivatePointer()
        PictureBox1.Refresh()

        Dim length As String = InputBox(Messages.GetMessage("CalibrationLength"), MyLibrary.GetAssemblyTitle)
        ' Cancel gives an empty string, which is not numeric, so nothing is saved. Calibration
        ' mode is already off by then.
        If Not IsNumeric(length) Then Exit Sub
        Dim unit As String = InputBox(Messages.GetMessage("CalibrationUnit"), MyLibrary.GetAssemblyTitle)
        If unit = "" Then Exit Sub
        Dim name As String = InputBox(Messages.GetMessage("CalibrationName"), MyLibrary.GetAssemblyTitle)
        If name = "" Then Exit Sub

        Dim slot As Integer = -1
        ' Walking down from the last slot to 0 leaves the lowest empty index in slot. Example:
        ' with slots 2 and 5 empty, slot ends as 2.
        For i As Integer = MAX_NUMBER_OF_CALIBRATIONS - 1 To 0 Step -1
            If CalibrationHelper.CalibrationIsEmpty(i, calibration(i, 0)) Then slot = i
        Next
        If slot = -1 Then
            Dim number As String = InputBox(Messages.GetMessage("CalibrationReplace"), MyLibrary.GetAssemblyTitle)
            ' The user counts slots from 1, so entering 3 replaces slot 2. A non-numeric entry, or
            ' one outside 1 to MAX_NUMBER_OF_CALIBRATIONS, cancels.
            If Not IsNumeric(number) OrElse CInt(number) < 1 OrElse CInt(number) > MAX_NUMBER_OF_CALIBRATIONS Then Exit Sub
            slot = CInt(number) - 1
        End If

        ' The press point, the release point and the box size at drawing time are passed: these
        ' are the same three slots MouseUp uses to turn a line into a length.
        CalculateAndSaveCalibration(CSng(length), Objects(line, 0), Objects(line, 1), Objects(line, 2), name, unit, slot)
        SelectCalibration.SelectedIndex = slot
        ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so it is called
        ' here to store the choice and clear the measures.
        SelectCalibration_SelectionChangeCommitted(SelectCalibration, EventArgs.Empty)
    End Sub

    Private Sub RemoveCalibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveCalibrationToolStripMenuItem.Click
        ' The dialog gets the calibration table, and each position it returns is reset by
        ' defaultCalibration.
        Using frm As New RemoveCalibration(calibration)
            If frm.ShowDialog() = DialogResult.OK Then
                For Each position As Integer In frm.SelectedPositions
                    defaultCalibration(position)
                Next
            End If
        End Using
    End Sub

    Private Sub RenameCalibration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RenameCalibrationsToolStripMenuItem.Click
        Dim index As Integer = SelectCalibration.SelectedIndex
        ' An empty slot has no name to rename.
        If index = -1 OrElse CalibrationHelper.CalibrationIsEmpty(index, calibration(index, 0)) Then
            MsgBox(Messages.GetMessage("RenameSelectCalibration"), MsgBoxStyle.Information, MyLibrary.GetAssemblyTitle)
            Exit Sub
        End If
        ' Names are stored with their number prefix, for example "3. " for index 2. The prefix is
        ' cut off for editing and put back, so the user cannot change the number.
        Dim number As String = (index + 1).ToString() + ". "
        Dim name As String = InputBox(Messages.GetMessage("RenameCalibrationPrompt"), MyLibrary.GetAssemblyTitle, calibration(index, 0).Substring(number.Length))
        ' Cancel returns an empty string, which leaves the name as it was.
        If name = "" Then Exit Sub
        calibration(index, 0) = number + name
        SelectCalibration.Items(index) = calibration(index, 0)
        ' The key is "Cal" plus the zero-based index, so the third slot is saved as Cal2.
        UserSettings.SetValue("Cal" + index.ToString(), calibration(index, 0))
    End Sub

#End Region

#Region "Report"

    Private Sub SaveReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsMenu.Click, SaveReport.Click
        SaveAs()
    End Sub

    Private Sub OpenReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenMenu.Click, OpenRep.Click
        OpenFileDialog1.Filter = "Report file (*.asa)|*.asa"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            OpenReport(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub ExportImage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImageToFileToolStripMenuItem.Click, ExportImageButton.Click
        ExportImage()
    End Sub

    Private Sub MeasurementsToTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MeasurementsToTableToolStripMenuItem.Click, Button1.Click
        MeasurementsToTable()
    End Sub

    Private Sub Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripMenuItem.Click, PrintRe.Click
        PrepareToPrint()
    End Sub

#End Region

#Region "Opzioni e aiuto"

    Private Sub ChangeLanguage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangeLanguageToolStripMenuItem.Click
        My.Forms.LanguageDialog.ShowDialog()
    End Sub

    Private Sub ChangePrintLogo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChangePrintLogoToolStripMenuItem.Click
        OpenNewLogo.Filter = "Image files (*.bmp; *.jpg; *.gif; *.png)|*.bmp; *.jpg; *.gif; *.png"
        If OpenNewLogo.ShowDialog() = DialogResult.OK Then
            ' The path is kept in memory and in the settings, so it holds for this session and
            ' later starts.
            LogoPath = OpenNewLogo.FileName
            UserSettings.SetValue("LogoPath", LogoPath)
        End If
    End Sub

    Private Sub About_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' The version shown is that of the assembly holding Main.
        MsgBox(MyLibrary.GetAssemblyTitle + " " + Messages.GetMessage("Version") + " " + GetType(Main).Assembly.GetName().Version.ToString(), MsgBoxStyle.Information, Messages.GetMessage("About"))
    End Sub

    Private Sub HelpIndex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripMenuItem1.Click
        MsgBox(Messages.GetMessage("HelpText"), MsgBoxStyle.Information, MyLibrary.GetAssemblyTitle)
    End Sub

    Private Sub Exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

#End Region

#Region "Video dal vivo"

    Private Sub tsbtnGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnGrid.Click
        ' The button toggles: with a grid open, a click closes it, and RemoveGrid unchecks the
        ' button.
        If _gridForm IsNot Nothing Then
            RemoveGrid()
            Exit Sub
        End If
        ' No grid is open at this point, so GetGridInfo returns Nothing here.
        Using frm As New GridSetup(GetGridInfo())
            If frm.ShowDialog() = DialogResult.OK AndAlso frm.GridInfo IsNot Nothing Then
                ' The grid goes over the live preview while the capture control is visible, and
                ' over the still picture otherwise.
                If LiveVideoAttivo() Then
                    _gridForm = New Grid(ltmmCapture, frm.GridInfo)
                Else
                    _gridForm = New Grid(PictureBox1, frm.GridInfo)
                End If
                _gridForm.Show(Me)
                tsbtnGrid.Checked = True
            End If
        End Using
    End Sub

    Private Sub tsbtnFullScreen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnFullScreen.Click
        ' The current grid's settings, or Nothing, go with the preview. FullScreenForm builds its
        ' own Grid from them over the moved preview.
        FullScreenForm.Mostra(ltmmCapture, GetGridInfo())
    End Sub

    ''' <summary>
    ''' Checked: the rotate filter joins the selected video processors, set as FlipRotate says.
    ''' Unchecked, also on leaving live video: it leaves them.
    ''' </summary>
    Private Sub tsbtnRotateLive_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnRotateLive.CheckedChanged
        ' Unchecking removes the filter by name if it is among the selected processors. If it is
        ' absent, nothing changes.
        If Not tsbtnRotateLive.Checked Then
            Dim index As Integer = ltmmCapture.SelectedVideoProcessors.Find(ROTATE_FILTER)
            If index <> -1 Then ltmmCapture.SelectedVideoProcessors.Remove(index)
            Exit Sub
        End If
        Using frm As New FlipRotate
            If frm.ShowDialog() <> DialogResult.OK Then
                ' Unchecking re-enters this handler with Checked false, so the removal branch runs
                ' for any rotate filter already selected.
                tsbtnRotateLive.Checked = False
                Exit Sub
            End If
            ' The filter is inserted at position 0, so Item(0) just below is that filter, used as
            ' ILMVRotate.
            ltmmCapture.SelectedVideoProcessors.Add(ltmmCapture.VideoProcessors.Item(ltmmCapture.VideoProcessors.Find(ROTATE_FILTER)), 0)
            Dim rotate As ILMVRotate = ltmmCapture.SelectedVideoProcessors.Item(0)
            ' Flips and angle are set apart: a flip action gives angle 0, and a rotate action
            ' gives no flip.
            rotate.FlipHorizontal = (frm.Action = RotateFlipType.RotateNoneFlipX)
            rotate.FlipVertical = (frm.Action = RotateFlipType.RotateNoneFlipY)
            Select Case frm.Action
                Case RotateFlipType.Rotate90FlipNone
                    rotate.Angle = 90
                Case RotateFlipType.Rotate180FlipNone
                    rotate.Angle = 180
                Case RotateFlipType.Rotate270FlipNone
                    rotate.Angle = 270
                Case Else
                    rotate.Angle = 0
            End Select
        End Using
    End Sub

#End Region

End Class
