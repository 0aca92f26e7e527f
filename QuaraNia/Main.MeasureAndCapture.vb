' Translates the main form's captions and builds measurement overlays on the loaded image. Images
' come from TWAIN, from a live LTMM capture control, or from timed still and video recordings.
' Mouse handlers fill the shared Objects array at index MeasureNumber. Column 0 holds the start
' point, 1 the end point, 2 the picture box size at drawing time and 3.X the kind, 1 for a line
' and 2 for an indication. Each line or indication's position in lstMeasures matches its object
' index, and Paint redraws every object scaled to the box's current width. Live mode hides
' PictureBox1 and locks the standard controls until HideAnteprimaLive restores them, and
' StopCaptureImagesOrVideo ends whichever recording is running.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.ComponentModel
Imports LTMMLib
Imports System.Windows.Forms

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Must run after Messages.Language is set, as LoadLanguage does; it also refreshes EmptyText,
    ''' lengthText and indicationText, which later calibration and list entries are built from.
    ''' </summary>
    Public Sub TraduciForm()
        'Traduco stringhe presenti nel form principale
        Title.Text = Messages.GetMessage("Title")
        Label2.Text = Messages.GetMessage("Date")
        Label3.Text = Messages.GetMessage("Operator")
        Label1.Text = Messages.GetMessage("Auxilliary")
        Label4.Text = Messages.GetMessage("Comments")
        RadioButton3.Text = Messages.GetMessage("Point")
        RadioButton1.Text = Messages.GetMessage("Measure/ Draw Line")
        Measurements.Text = Messages.GetMessage("Measurements")
        Delete.Text = Messages.GetMessage("Delete")
        DeleteAll.Text = Messages.GetMessage("Delete All")
        FileToolStripMenuItem.Text = Messages.GetMessage("File")
        CaptureToolStripMenuItem.Text = Messages.GetMessage("Capture")
        OpenMenu.Text = Messages.GetMessage("Open Report")
        SaveAsMenu.Text = Messages.GetMessage("Save Report As")
        ImportImageFromFile.Text = Messages.GetMessage("Import")
        tsmiSelectSourceAndCapture.Text = Messages.GetMessage("Capture")
        ExportToolStripMenuItem.Text = Messages.GetMessage("Export")
        ImageToFileToolStripMenuItem.Text = Messages.GetMessage("Image to File")
        MeasurementsToTableToolStripMenuItem.Text = Messages.GetMessage("Measurements to Table")
        PrintToolStripMenuItem.Text = Messages.GetMessage("Print")
        ExitToolStripMenuItem.Text = Messages.GetMessage("Exit QuaraNia")
        tsmniRotate.Text = Messages.GetMessage("FlipRotate")
        ToolsToolStripMenuItem.Text = Messages.GetMessage("Tools")
        MeasureToolStripMenuItem.Text = Messages.GetMessage("Measure/ Draw Line")
        PointToolStripMenuItem.Text = Messages.GetMessage("Point")
        CalibrateToolStripMenuItem.Text = Messages.GetMessage("Calibrate")
        AddNewCalibrationToolStripMenuItem.Text = Messages.GetMessage("Add New Calibration")
        RemoveCalibrationToolStripMenuItem.Text = Messages.GetMessage("Remove Calibration")
        RenameCalibrationsToolStripMenuItem.Text = Messages.GetMessage("Rename Calibration")
        OptionsToolStripMenuItem.Text = Messages.GetMessage("Options")
        ChangeLanguageToolStripMenuItem.Text = Messages.GetMessage("Change Language")
        ChangePrintLogoToolStripMenuItem.Text = Messages.GetMessage("Change Print Logo")
        My.Forms.LanguageDialog.Label1.Text = Messages.GetMessage("Select Your Language")
        HelpToolStripMenuItem.Text = Messages.GetMessage("Help")
        AboutToolStripMenuItem.Text = Messages.GetMessage("About")
        OpenRep.ToolTipText = Messages.GetMessage("Open Report")
        SaveReport.ToolTipText = Messages.GetMessage("Save Report As")
        PrintRe.ToolTipText = Messages.GetMessage("Print")
        ImportImageButton.ToolTipText = Messages.GetMessage("Import")
        ExportImageButton.ToolTipText = Messages.GetMessage("Export") & " " & Messages.GetMessage("Image to File")
        tsbtnRotate.ToolTipText = Messages.GetMessage("FlipRotate")
        MeasureOptionsButton.ToolTipText = Messages.GetMessage("MeasureOptions")
        AddCalibrationToolStripMenuItem.Text = Messages.GetMessage("Add New Calibration")
        LinearMeasureToolStripMenuItem.Text = Messages.GetMessage("Measure/ Draw Line")
        IndicateButton.ToolTipText = Messages.GetMessage("Point")
        MeasurementColour.ToolTipText = Messages.GetMessage("MeasurementColour")
        BlackToolStripMenuItem.Text = Messages.GetMessage("Black")
        WhiteToolStripMenuItem.Text = Messages.GetMessage("White")
        RedToolStripMenuItem.Text = Messages.GetMessage("Red")
        BlueToolStripMenuItem.Text = Messages.GetMessage("Blue")
        GreenToolStripMenuItem.Text = Messages.GetMessage("Green")
        YellowToolStripMenuItem.Text = Messages.GetMessage("Yellow")
        MagentaToolStripMenuItem.Text = Messages.GetMessage("Magenta")
        CyanToolStripMenuItem.Text = Messages.GetMessage("Cyan")
        ToolStripLabel1.Text = Messages.GetMessage("ActiveCalibration")
        ' With no selection the combo's text is the prompt, so only then is it replaced; a
        ' selected calibration's text is left as it is.
        If SelectCalibration.SelectedIndex = -1 Then 'se il messaggio "Seleziona Calibrazione" è presente lo traduco
            SelectCalibration.Text = Messages.GetMessage("Select Calibration")
        End If
        EmptyText = Messages.GetMessage("Empty")
        lengthText = Messages.GetMessage("Length")
        indicationText = Messages.GetMessage("Indication")
        'Traduco i campi di testo vuoti delle stringhe delle calibrazioni
        ' Mono's combo moves its selection up on RemoveAt but not down on Insert, so it is put back.
        Dim selected As Integer = SelectCalibration.SelectedIndex
        ' Walks the first dimension of calibration and treats the combo item at the same index as
        ' that row's label, so the combo must hold at least as many items. Items containing "["
        ' are rebuilt with 1-based numbering, index 0 becoming "1. " followed by EmptyText.
        For count As Integer = calibration.GetLowerBound(0) To calibration.GetUpperBound(0)
            If SelectCalibration.Items(count).Contains("[") Then
                SelectCalibration.Items.RemoveAt(count)
                SelectCalibration.Items.Insert(count, (count + 1).ToString & ". " & EmptyText)
            End If
        Next
        SelectCalibration.SelectedIndex = selected
        'Traduco le stringhe della barra dei pulsanti e dei vari tooltip texts
        TraduciStartLiveVideo()
        ' These live-video tooltips are looked up with GetTraduzione rather than GetMessage.
        tsbtnSettings.ToolTipText = Messages.GetTraduzione("Settings")
        tsbtnCaptureImage.ToolTipText = Messages.GetTraduzione("CaptureImage")
        tsbtnCaptureImages.ToolTipText = Messages.GetTraduzione("StartCaptureImages")
        tsbtnCaptureVideo.ToolTipText = Messages.GetTraduzione("StartCaptureVideo")
        tsbtnStop.ToolTipText = Messages.GetTraduzione("StopCaptureImages")
        tsbtnGrid.ToolTipText = Messages.GetTraduzione("ShowGrid")
        tsbtnFullScreen.ToolTipText = Messages.GetTraduzione("FullScreen")
        tsbtnRotateLive.ToolTipText = Messages.GetTraduzione("FlipRotateLive")
    End Sub
    Public Sub LoadLanguage()
        ' The key is "Language" followed by the selected language value, so a stored value of 2
        ' gives "Language2"; TraduciForm then reapplies every caption in that language.
        Messages.Language = "Language" & UserSettings.GetSelectedLanguage.ToString
        TraduciForm()
    End Sub
    ''' <summary>
    ''' Shows the TWAIN source dialog owned by this form; only a result of 1 stores "SelSource",
    ''' which CaptureImage requires before it acquires anything.
    ''' </summary>
    Private Sub SelectSource()
        Dim fl As Short
        'Imposto l'acquisizione mediante twain
        fl = eztwain.TWAIN_SelectImageSource(Me.Handle.ToInt32)
        If fl = 1 Then UserSettings.SetValue("SelSource", "1")
    End Sub
    ''' <summary>
    ''' Acquires through the clipboard: existing drawings are discarded first, since they belong to
    ''' the old image, and a result of 0 from the acquisition is reported as a failure.
    ''' </summary>
    Private Sub CaptureImage()
        Dim Msg As String
        Dim pixelTypes As UInteger
        Dim res As Short
        'Avvio l'acquisizione mediante twain
        Dim ss As String = UserSettings.GetValue("SelSource")
        If ss = 1 Then
            ' Clearing first ensures the image read back from the clipboard after acquisition
            ' comes from this scan.
            My.Computer.Clipboard.Clear()
            DeleteAllObjects()
            res = eztwain.TWAIN_AcquireToClipboard(Me.Handle.ToInt32, pixelTypes)
            If res = 0 Then
                Msg = Messages.GetMessage("msg1")
                MsgBox(Msg, MsgBoxStyle.Information, MyLibrary.GetAssemblyTitle)
            Else
                PictureBox1.Image = My.Computer.Clipboard.GetImage
                RidimensionaPictureBox()
            End If
        Else
            Msg = Messages.GetMessage("SelectBefore")
            MsgBox(Msg, MsgBoxStyle.Information, MyLibrary.GetAssemblyTitle)
        End If
    End Sub
    ''' <summary>
    ''' MeasureNumber -1 means no objects, so Paint's loop from 0 to -1 draws nothing and the next
    ''' MouseDown starts again at slot 0.
    ''' </summary>
    Private Sub DeleteAllObjects()
        lstMeasures.Items.Clear()
        MeasureNumber = -1
        PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' The parameters are untyped, so X and Y are read by late binding on whatever is passed.
    ''' </summary>
    Private Function distancep1p2(ByVal p1, ByVal p2) As Single
        'Calcolo la distanza tra 2 punti
        ' Euclidean distance in pixels. Example: (0,0) to (3,4) gives 5.
        distancep1p2 = Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2)
    End Function
    ''' <summary>
    ''' TraceableEvent marks that this press began in the box, so MouseUp acts only on a matching
    ''' press.
    ''' </summary>
    Public Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim msg As String
        TraceableEvent = True
        ' Slots run from 0 to MAX_NUMBER_OF_MISURES - 1; the test stops at one below that, so the
        ' increment can reach the last slot but not pass it.
        If MeasureNumber < MAX_NUMBER_OF_MISURES - 1 Then
            If MeasureLineOn = True Or MeasureAreaOn = True Or IndicateOn = True Then
                MeasureNumber += 1
                Objects(MeasureNumber, 0).X = e.X
                Objects(MeasureNumber, 0).Y = e.Y
                ' The box size at drawing time is kept so Paint and the length formula can scale
                ' coordinates after the box is resized.
                Objects(MeasureNumber, 2).X = PictureBox1.Size.Width
                Objects(MeasureNumber, 2).Y = PictureBox1.Size.Height
                IsDrawing = True
                If MeasureLineOn = True Then
                    Objects(MeasureNumber, 3).X = 1 ' Line
                ElseIf IndicateOn = True Then
                    Objects(MeasureNumber, 3).X = 2 ' Indication
                End If
            End If
        Else
            msg = Messages.GetMessage("msg3")
            MsgBox(msg, MsgBoxStyle.Information, "")
            ' With the array full no slot was opened, so MouseMove must not write into the last
            ' existing object.
            IsDrawing = False
        End If
    End Sub
    ''' <summary>
    ''' While a stroke is open each move stores the current end point and repaints, giving a line
    ''' that follows the mouse.
    ''' </summary>
    Public Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If IsDrawing Then
            Objects(MeasureNumber, 1).X = e.X
            Objects(MeasureNumber, 1).Y = e.Y
            PictureBox1.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Closes the stroke opened by MouseDown. It then either hands it to calibration, adds a list
    ''' entry, or gives the slot back by decrementing MeasureNumber.
    ''' </summary>
    Public Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Dim ds As Single
        If TraceableEvent = False Then Exit Sub
        TraceableEvent = False
        If IsDrawing = True Then
            Objects(MeasureNumber, 1).X = e.X
            Objects(MeasureNumber, 1).Y = e.Y
        End If
        IsDrawing = False
        ' In calibration mode the stroke is passed to EndCalibration and no list entry is made
        ' here.
        If InCalibrationMode <> 0 Then
            EndCalibration()
            Exit Sub
        End If
        If MeasureLineOn Then
            ' A click without movement leaves start equal to end, and without an image there is
            ' nothing to measure; in both cases the slot is released.
            If (Objects(MeasureNumber, 0) = Objects(MeasureNumber, 1)) Or PictureBox1.Image Is Nothing Then
                MeasureNumber -= 1
                Exit Sub
            End If
            If CalibSelected = True Then
                If Not SelectCalibration.SelectedItem.Contains("[") Then
                    ' Length is pixel distance divided by the box width at drawing time, times
                    ' calibration column 1, which is therefore the real length across the full
                    ' width. Example: 200 px in an 800 px box with column 1 "10" gives 200 / 800 ×
                    ' 10 = 2.5. Val reads the leading number of the text, giving 0 for text that
                    ' starts with none.
                    ds = (distancep1p2(Objects(MeasureNumber, 0), _
                    Objects(MeasureNumber, 1)) / Objects(MeasureNumber, 2).X) * _
                    Val(calibration(SelectCalibration.SelectedIndex, 1))
                    lstMeasures.BeginUpdate()
                    ' The entry is numbered from 1 and ends with the unit text from calibration
                    ' column 2, e.g. "3. " + lengthText + " 2.5 mm" for object index 2 and unit
                    ' "mm".
                    lstMeasures.Items.Add((MeasureNumber + 1).ToString & _
                        ". " & lengthText & " " & ds.ToString & " " & _
                        calibration(SelectCalibration.SelectedIndex, 2))
                    lstMeasures.EndUpdate()
                End If
            End If
            ' A line that got no entry, with no usable calibration, gives back its slot too, so
            ' that each entry's position in the list stays its object's index.
            If lstMeasures.Items.Count <= MeasureNumber Then
                MeasureNumber -= 1
                PictureBox1.Refresh()
            End If
        End If
        ' Indications need no calibration; only the same zero-length and no-image checks apply
        ' before the entry is added.
        If IndicateOn Then
            If (Objects(MeasureNumber, 0) = Objects(MeasureNumber, 1)) Or PictureBox1.Image Is Nothing Then
                MeasureNumber -= 1
                Exit Sub
            End If
            lstMeasures.BeginUpdate()
            lstMeasures.Items.Add((MeasureNumber + 1).ToString & ". " & indicationText)
            lstMeasures.EndUpdate()
        End If
    End Sub
    ''' <summary>
    ''' Redraws every stored object scaled by the current width over the width at drawing time.
    ''' Example: drawn in an 800 px box and now shown at 400 px, ratio is 0.5, so point (200,100) is
    ''' drawn at (100,50). Height is scaled by the same ratio. Objects are painted only while the
    ''' line or indication tool is on.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim g As Graphics = e.Graphics
        Dim ratio As Single
        Dim s As Integer
        If PictureBox1.Image Is Nothing Then Exit Sub
        If MeasureLineOn = True Or IndicateOn = True Then
            For s = 0 To MeasureNumber
                ratio = PictureBox1.Size.Width / Objects(s, 2).X
                If Objects(s, 3).X = 1 Then 'Linea
                    ' PenObjects is shared by every object, so caps and width are set again for
                    ' each one before drawing.
                    PenObjects.StartCap = LineCap.NoAnchor
                    PenObjects.EndCap = LineCap.NoAnchor
                    ' List position s is object index s.
                    If s = lstMeasures.SelectedIndex Then
                        ' The entry selected in lstMeasures is drawn 4 px wide instead of 2, with
                        ' its number offset 4 px from the start point.
                        PenObjects.Width = 4
                        g.DrawLine(PenObjects, ratio * Objects(s, 0).X, ratio * _
                        Objects(s, 0).Y, ratio * Objects(s, 1).X, ratio * Objects(s, 1).Y)
                        g.DrawString((s + 1).ToString, _
                        DefaultFont, numberColour, ratio * Objects _
                        (s, 0).X + 4, ratio * Objects(s, 0).Y + 4)
                    Else
                        PenObjects.Width = 2
                        g.DrawLine(PenObjects, ratio * Objects(s, 0).X, ratio * _
                        Objects(s, 0).Y, ratio * Objects(s, 1).X, ratio * Objects(s, 1).Y)
                        g.DrawString((s + 1).ToString, _
                        DefaultFont, numberColour, ratio * Objects _
                        (s, 0).X + 4, ratio * Objects(s, 0).Y + 4)
                    End If
                End If
                If Objects(s, 3).X = 2 Then 'Freccia
                    ' The arrowhead sits at the start, the point where the mouse was pressed, and
                    ' the number is drawn by the end point.
                    PenObjects.StartCap = LineCap.ArrowAnchor
                    PenObjects.EndCap = LineCap.Flat
                    If s = lstMeasures.SelectedIndex Then
                        PenObjects.Width = 8
                        g.DrawLine(PenObjects, ratio * Objects(s, 0).X, ratio * Objects(s, 0).Y, ratio * _
                        Objects(s, 1).X, ratio * Objects(s, 1).Y)
                        g.DrawString((s + 1).ToString, _
                        DefaultFont, numberColour, ratio * Objects(s, 1).X + 4, _
                        ratio * Objects(s, 1).Y + 4)
                    Else
                        PenObjects.Width = 5
                        g.DrawLine(PenObjects, ratio * Objects(s, 0).X, ratio * Objects(s, 0).Y, ratio * _
                        Objects(s, 1).X, ratio * Objects(s, 1).Y)
                        g.DrawString((s + 1).ToString, _
                        DefaultFont, numberColour, ratio * Objects(s, 1).X + 4, _
                        ratio * Objects(s, 1).Y + 4)
                    End If
                End If
            Next s
        End If
    End Sub
    ''' <summary>
    ''' Live mode is judged by the capture control's visibility, which ShowAnteprima and
    ''' HideAnteprimaLive switch.
    ''' </summary>
    Private Function LiveVideoAttivo() As Boolean
        Return ltmmCapture.Visible
    End Function
    ''' <summary>
    ''' Toggles live video. Stopping ends any recording before hiding the preview. Starting selects
    ''' the chosen device and lists its sizes, shows the control, then starts the preview, only
    ''' after the device dialog returns OK.
    ''' </summary>
    Private Sub StartStopLiveVideo()
        If LiveVideoAttivo() Then
            'Se c'è un live video in corso lo termino
            StopCaptureImagesOrVideo()
            HideAnteprimaLive()
            TraduciStartLiveVideo()
            tsslblDevice.Text = String.Empty
        Else
            Using frm As New DevicesList(ltmmCapture)
                If frm.ShowDialog() = DialogResult.OK Then
                    ImpostaAnteprima(frm.lstDevices.SelectedIndex)
                    ShowAnteprima()
                    StartAnteprima(frm.lstDevices.SelectedIndex)
                    TraduciStopLiveVideo()
                    tsslblDevice.Text = frm.lstDevices.Text
                End If
            End Using
        End If
    End Sub
    ''' <summary>
    ''' The menu item and toolbar button share one toggle so both behave the same.
    ''' </summary>
    Private Sub tsmniShowLiveVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmniShowLiveVideo.Click
        StartStopLiveVideo()
    End Sub
    Private Sub tsbtnShowLiveVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnShowLiveVideo.Click
        StartStopLiveVideo()
    End Sub
    ''' <summary>
    ''' Re-enables everything DisabilitaPulsantiStandard switched off, including every File menu
    ''' entry.
    ''' </summary>
    Private Sub AbilitaPulsantiStandard()
        OpenRep.Enabled = True
        SaveReport.Enabled = True
        PrintRe.Enabled = True
        ImportImageButton.Enabled = True
        ExportImageButton.Enabled = True
        MeasureOptionsButton.Enabled = True
        IndicateButton.Enabled = True
        MeasurementColour.Enabled = True
        SelectCalibration.Enabled = True
        tsbtnRotate.Enabled = True
        ToolsToolStripMenuItem.Enabled = True
        OptionsToolStripMenuItem.Enabled = True
        For Each item As ToolStripItem In FileToolStripMenuItem.DropDownItems
            item.Enabled = True
        Next
        pnlDati.Enabled = True
    End Sub
    Private Sub DisabilitaPulsantiStandard()
        OpenRep.Enabled = False
        SaveReport.Enabled = False
        PrintRe.Enabled = False
        ImportImageButton.Enabled = False
        ExportImageButton.Enabled = False
        MeasureOptionsButton.Enabled = False
        IndicateButton.Enabled = False
        MeasurementColour.Enabled = False
        SelectCalibration.Enabled = False
        tsbtnRotate.Enabled = False
        ToolsToolStripMenuItem.Enabled = False
        OptionsToolStripMenuItem.Enabled = False
        For Each item As ToolStripItem In FileToolStripMenuItem.DropDownItems
            ' Exit and the live-video item stay usable so the user can quit or leave live mode
            ' while the other controls are locked.
            If item IsNot ExitToolStripMenuItem AndAlso item IsNot tsmniShowLiveVideo Then
                item.Enabled = False
            End If
        Next
        pnlDati.Enabled = False
    End Sub
    ''' <summary>
    ''' Swaps the picture box for the capture control and shows the live toolbar; the rotate button
    ''' appears only when _enableRotateFilter is set, and any grid overlay is closed.
    ''' </summary>
    Private Sub ShowAnteprima()
        tsbtnShowLiveVideo.Checked = True
        DisabilitaPulsantiStandard()
        ltmmCapture.Preview = True
        ltmmCapture.Visible = True
        PictureBox1.Visible = False
        tscboFormats.Visible = True
        tsbtnSettings.Visible = True
        tsbtnCaptureImages.Visible = True
        tsbtnCaptureImage.Visible = True
        tsbtnCaptureVideo.Visible = True
        tsbtnStop.Visible = True
        tsbtnFullScreen.Visible = True
        tsbtnRotateLive.Visible = _enableRotateFilter
        RemoveGrid()
    End Sub
    ''' <summary>
    ''' Reverses ShowAnteprima: the preview is stopped and hidden, the picture box and standard
    ''' controls return, and live rotation is unchecked before its button is hidden.
    ''' </summary>
    Private Sub HideAnteprimaLive()
        tsbtnShowLiveVideo.Checked = False
        AbilitaPulsantiStandard()
        ' The device is let go; showing live video again starts it anew.
        ltmmCapture.StopCapture()
        ltmmCapture.Preview = False
        ltmmCapture.Visible = False
        PictureBox1.Visible = True
        tscboFormats.Visible = False
        tsbtnSettings.Visible = False
        tsbtnCaptureImages.Visible = False
        tsbtnCaptureImage.Visible = False
        tsbtnCaptureVideo.Visible = False
        tsbtnStop.Visible = False
        tsbtnFullScreen.Visible = False
        If tsbtnRotateLive.Checked Then
            tsbtnRotateLive.Checked = False
        End If
        tsbtnRotateLive.Visible = False
        RemoveGrid()
    End Sub
    ''' <summary>
    ''' The size list is rebuilt for the device just selected. Setting SelectedIndex after Clear
    ''' raises SelectedIndexChanged, whose handler restarts the preview at that size.
    ''' </summary>
    Private Sub ImpostaAnteprima(ByVal deviceIndex As Integer)
        ltmmCapture.VideoDevices.Selection = deviceIndex
        tscboFormats.Items.Clear()
        For i As Integer = 0 To ltmmCapture.VideoCaptureSizes.Count - 1
            tscboFormats.Items.Add(New CaptureSize(ltmmCapture.VideoCaptureSizes.Item(i).Width, ltmmCapture.VideoCaptureSizes.Item(i).Height))
        Next
        If tscboFormats.Items.Count > 0 Then tscboFormats.SelectedIndex = ltmmCapture.VideoCaptureSizes.Selection
    End Sub
    Private Sub StartAnteprima(ByVal deviceIndex As Integer)
        ltmmCapture.VideoDevices.Selection = deviceIndex
        ltmmCapture.StartCapture(6) 'Ltmm360.ltPreviewVideo
        RidimensionaAnteprima()
    End Sub
    ''' <summary>
    ''' Takes a still from the preview, discarding old drawings that do not belong to the new image.
    ''' </summary>
    Private Sub tsbtnCaptureImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnCaptureImage.Click
        DeleteAllObjects()
        Try
            PictureBox1.Image = ltmmCapture.GetStillPicture(1000)
            ' The grid is drawn before HideAnteprimaLive, because that call runs RemoveGrid, which
            ' closes the grid form and clears _gridForm.
            If SaveGridWithImage Then _gridForm.DrawGridOnImage(PictureBox1.Image)
            RidimensionaPictureBox()
            HideAnteprimaLive()
        Catch ex As Exception
            MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the capture control's display property dialog, owned by this form, to adjust the live
    ''' picture.
    ''' </summary>
    Private Sub tsbtnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnSettings.Click
        'Imposta qualità immagine live
        ltmmCapture.ShowDialog(4, Me.Handle) 'Ltmm360.capPropDialogDisplay --> 4
    End Sub
    ''' <summary>
    ''' The preview is stopped before the size changes and then restarted on the same device.
    ''' </summary>
    Private Sub tscboFormats_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscboFormats.SelectedIndexChanged
        ltmmCapture.StopCapture()
        ltmmCapture.VideoCaptureSizes.Selection = tscboFormats.SelectedIndex
        StartAnteprima(ltmmCapture.VideoDevices.Selection)
    End Sub
    ''' <summary>
    ''' Capture events may arrive on another thread, so the call is re-sent to the UI thread with
    ''' the same arguments and the first pass returns. Expiry then goes through the Stop button, the
    ''' same path as a manual stop.
    ''' </summary>
    Private Sub CaptureImage_Expired(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.InvokeRequired Then
            Dim d As New CaptureImage_ExpiredDelegate(AddressOf CaptureImage_Expired)
            Me.Invoke(d, New Object() {sender, e})
            Exit Sub
        End If
        tsbtnStop.PerformClick()
    End Sub
    ''' <summary>
    ''' Raised for each saved image. Like Expired, it is re-sent to the UI thread when needed.
    ''' </summary>
    Private Sub CaptureImage_CapturedImage(ByVal sender As Object, ByVal e As CaptureImages.CapturedImageEventArgs)
        If Me.InvokeRequired Then
            Dim d As New CaptureImage_CapturedImageDelegate(AddressOf CaptureImage_CapturedImage)
            Me.Invoke(d, New Object() {sender, e})
            Exit Sub
        End If
        If SaveGridWithImage Then
            ' Image.FromFile keeps its file locked while the image lives, so the capture is moved
            ' aside and the gridded copy is saved under the original name. The temporary file is
            ' deleted only after Using has disposed the image and released the lock.
            File.Move(e.FileName, e.FileName & ".tmp")
            Using img As Image = Image.FromFile(e.FileName & ".tmp")
                _gridForm.DrawGridOnImage(img)
                img.Save(e.FileName)
            End Using
            File.Delete(e.FileName & ".tmp")
        End If
    End Sub
    ''' <summary>
    ''' After the setup dialog returns OK, controls are locked and _captureVideo is cleared so Stop
    ''' ends only the image series. Handlers are attached before Start so no event from the series
    ''' is missed.
    ''' </summary>
    Private Sub tsbtnCaptureImages_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnCaptureImages.Click
        Using frm As New CaptureImagesSetup
            If frm.ShowDialog() = DialogResult.OK Then
                AbilitaPulsantiCatturaImmaginiMultiple()
                _captureVideo = False
                _captureImages = New CaptureImages(ltmmCapture, frm.Folder, frm.Interval, frm.LifeTime)
                AddHandler _captureImages.Expired, AddressOf CaptureImage_Expired
                AddHandler _captureImages.CapturedImage, AddressOf CaptureImage_CapturedImage
                _captureImages.Start()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Ends either recording mode. A video stops its timer and capture, then the preview is
    ''' restarted. An image series has its handlers removed before Stop, so no event arrives during
    ''' teardown. Both paths end by unlocking the live controls.
    ''' </summary>
    Private Sub StopCaptureImagesOrVideo()
        If _captureVideo Then
            tmrStopVideo.Stop()
            ltmmCapture.StopCapture()
            StartAnteprima(ltmmCapture.VideoDevices.Selection)
            _captureVideo = False
        End If
        If _captureImages IsNot Nothing Then
            RemoveHandler _captureImages.Expired, AddressOf CaptureImage_Expired
            RemoveHandler _captureImages.CapturedImage, AddressOf CaptureImage_CapturedImage
            _captureImages.Stop()
            _captureImages = Nothing
        End If
        DisabilitaPulsantiCatturaImmaginiMultiple()
    End Sub
    Private Sub tsbtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnStop.Click
        StopCaptureImagesOrVideo()
    End Sub
    ''' <summary>
    ''' Locks the live-video controls during a recording, leaving only Stop usable;
    ''' DisabilitaPulsantiCatturaImmaginiMultiple reverses it.
    ''' </summary>
    Private Sub AbilitaPulsantiCatturaImmaginiMultiple()
        tsbtnShowLiveVideo.Enabled = False
        tscboFormats.Enabled = False
        tsbtnSettings.Enabled = False
        tsbtnCaptureImage.Enabled = False
        tsbtnCaptureImages.Enabled = False
        tsbtnCaptureVideo.Enabled = False
        tsbtnStop.Enabled = True
    End Sub
    Private Sub DisabilitaPulsantiCatturaImmaginiMultiple()
        tsbtnShowLiveVideo.Enabled = True
        tscboFormats.Enabled = True
        tsbtnSettings.Enabled = True
        tsbtnCaptureImage.Enabled = True
        tsbtnCaptureImages.Enabled = True
        tsbtnCaptureVideo.Enabled = True
        tsbtnStop.Enabled = False
    End Sub
    ''' <summary>
    ''' _captureVideo is set first so that if DoCapture fails, its call to StopCaptureImagesOrVideo
    ''' also runs the video branch and restarts the preview. The preview is stopped before the
    ''' target format is changed.
    ''' </summary>
    Private Sub StartVideoCapture(ByVal outputFileName As String, ByVal useCompression As Boolean, ByVal codecName As String, ByVal frameRate As Integer)
        _captureVideo = True
        AbilitaPulsantiCatturaImmaginiMultiple()
        ltmmCapture.StopCapture()
        SetDefaultFormat(outputFileName, useCompression, codecName)
        ltmmCapture.FrameRate = frameRate
        DoCapture(2)
    End Sub
    Private Sub tsbtnCaptureVideo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnCaptureVideo.Click
        Using frm As New CaptureVideoSetup(ltmmCapture)
            If frm.ShowDialog() = DialogResult.OK Then
                StartVideoCapture(frm.FileName, frm.UseCompression, frm.Codec, CInt(frm.FrameRate))
                ' A Windows Forms Timer interval is in milliseconds. A capture that failed to start
                ' has nothing to stop.
                tmrStopVideo.Interval = frm.LifeTime
                ' Starting the timer depends on _captureVideo, which a failed start has already
                ' cleared.
                If _captureVideo Then tmrStopVideo.Start()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' The timer goes through the Stop button so a timed end follows the same path as a manual one.
    ''' That path stops the timer, so it ticks once.
    ''' </summary>
    Private Sub tmrStopVideo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStopVideo.Tick
        tsbtnStop.PerformClick()
    End Sub
    ''' <summary>
    ''' Prepares the capture target for the current stream type. In the MPEG-2 branch every
    ''' compressor, processor and the audio device is deselected.
    ''' </summary>
    Private Sub SetDefaultFormat(ByVal fileName As String, ByVal useCompression As Boolean, ByVal codecName As String)
        Dim streamType As String = ltmmCapture.VideoCaptureStreamType
        Dim periodIndex As Integer
        If streamType = "{E436EB83-524F-11CE-9F53-0020AF0BA770}" Then
            ' The MPEG-2 stream is recorded under the chosen name with the extension "mpg".
            ' Only the extension is replaced. Example: "clip.avi" gives periodIndex 5 and becomes
            ' "clip.mpg". With no period, LastIndexOf returns -1, so the name becomes just "mpg".
            periodIndex = fileName.LastIndexOf(".") + 1
            ltmmCapture.TargetFile = fileName.Remove(periodIndex) + "mpg"
            ltmmCapture.TargetFormat = 11

            ltmmCapture.AudioCompressors.Selection = -1
            ltmmCapture.VideoCompressors.Selection = -1
            ltmmCapture.SelectedVideoProcessors.RemoveAll()
            ltmmCapture.SelectedAudioProcessors.RemoveAll()
            ltmmCapture.AudioDevices.Selection = -1
        Else
            If useCompression = True Then
                ' The first compressor whose friendly name equals codecName is chosen; if none
                ' matches, the earlier selection is kept.
                For i As Integer = 0 To ltmmCapture.VideoCompressors.Count - 1
                    If ltmmCapture.VideoCompressors.Item(i).FriendlyName.Equals(codecName) Then
                        ltmmCapture.VideoCompressors.Selection = i
                        Exit For
                    End If
                Next
            Else
                ltmmCapture.VideoCompressors.Selection = -1
            End If

            ltmmCapture.TargetFormat = 0
            ltmmCapture.TargetFile = fileName
        End If
    End Sub
    ''' <summary>
    ''' Prepares and starts capture in the same mode. On failure the message is shown and recording
    ''' is wound back through StopCaptureImagesOrVideo.
    ''' </summary>
    Public Sub DoCapture(ByVal nMode As Integer)
        Try
            ltmmCapture.ReadyCapture(nMode)
            ltmmCapture.StartCapture(nMode)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Back to the preview, as after a capture.
            StopCaptureImagesOrVideo()
        End Try
    End Sub
    ''' <summary>
    ''' Returns Nothing when no grid window is open.
    ''' </summary>
    Private Function GetGridInfo() As GridInfo
        If _gridForm Is Nothing Then Return Nothing
        Return _gridForm.GridInfo
    End Function
    ''' <summary>
    ''' Clearing the reference makes repeated calls do nothing, and the grid button is unchecked to
    ''' match.
    ''' </summary>
    Private Sub RemoveGrid()
        If _gridForm Is Nothing Then Exit Sub
        _gridForm.Close()
        _gridForm = Nothing
        tsbtnGrid.Checked = False
    End Sub
End Class
