Imports System.Drawing.Printing
Imports System.Globalization
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Delegate Sub CaptureImage_ExpiredDelegate(ByVal sender As Object, ByVal e As EventArgs)
    Private Delegate Sub CaptureImage_CapturedImageDelegate(ByVal sender As Object, ByVal e As CaptureImages.CapturedImageEventArgs)

#Region "Avvio"

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Messages.IniFile = Path.Combine(ExecutableFolder, "QuaraNia.ini")
        tsslblIniFile.Text = Messages.IniFile
        Me.Text = MyLibrary.GetAssemblyTitle

        ReDim Objects(MAX_NUMBER_OF_MISURES - 1, 3)
        ReDim calibration(MAX_NUMBER_OF_CALIBRATIONS - 1, 2)
        ReDim savedCal(MAX_NUMBER_OF_CALIBRATIONS - 1, 2)
        MeasureNumber = -1

        ' The stored slots come first, so that TraduciForm can translate them; the slots with no
        ' stored name need the translated empty text, so they are made empty after it.
        For i As Integer = 0 To MAX_NUMBER_OF_CALIBRATIONS - 1
            calibration(i, 0) = UserSettings.GetValue("Cal" + i.ToString())
            calibration(i, 1) = UserSettings.GetValue("Scale" + i.ToString())
            calibration(i, 2) = UserSettings.GetValue("Unit" + i.ToString())
            SelectCalibration.Items.Add(calibration(i, 0))
        Next
        LoadLanguage()
        For i As Integer = 0 To MAX_NUMBER_OF_CALIBRATIONS - 1
            If calibration(i, 0) = "" Then defaultCalibration(i)
        Next

        Dim selected As String = UserSettings.GetValue("SelectedCalibration")
        If selected <> "" Then
            SelectCalibration.SelectedIndex = CInt(selected)
            CalibSelected = True
        End If

        chooseColour(0)
        dateText = Date.Today
        txtDate.Text = dateText.ToShortDateString()

        LogoPath = UserSettings.GetValue("LogoPath")
        If LogoPath = "" Then LogoPath = Path.Combine(ExecutableFolder, LOGO_STAMPA)

        UnlockSupport.Unlock()
        _enableRotateFilter = ltmmCapture.VideoProcessors.Find(ROTATE_FILTER) <> -1
        If _enableRotateFilter Then UnlockSupport.UnlockRotate()
        AddHandler SelectCalibration.ComboBox.SelectionChangeCommitted, AddressOf SelectCalibration_SelectionChangeCommitted
    End Sub

    Private ReadOnly Property ExecutableFolder() As String
        Get
            Return Path.GetDirectoryName(GetType(Main).Assembly.Location)
        End Get
    End Property

    Private Sub Main_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        UnlockSupport.Lock()
    End Sub

#End Region

#Region "Disegno"

    ''' <summary>
    ''' Index in the order of the colour menu: Black, White, Red, Blue, Green, Yellow, Magenta, Cyan.
    ''' </summary>
    Private Sub chooseColour(ByVal index As Integer)
        Dim colori() As Color = {Color.Black, Color.White, Color.Red, Color.Blue, Color.Green, Color.Yellow, Color.Magenta, Color.Cyan}
        colour = index
        PenObjects = New Pen(colori(index))
        numberColour = New SolidBrush(colori(index))
        PictureBox1.Refresh()
    End Sub

    Private ReadOnly Property SaveGridWithImage() As Boolean
        Get
            Return _gridForm IsNot Nothing AndAlso _gridForm.GridInfo.SaveWithImage
        End Get
    End Property

    ''' <summary>
    ''' Shows the picture; the one before lets go of its file.
    ''' </summary>
    Private Sub ShowPicture(ByVal image As Image)
        Dim previous As Image = PictureBox1.Image
        PictureBox1.Image = image
        If previous IsNot Nothing Then previous.Dispose()
    End Sub

    Private Sub RidimensionaPictureBox()
        If PictureBox1.Image Is Nothing Then Exit Sub
        Ridimensiona(PictureBox1, PictureBox1.Image.Size)
    End Sub

    Public Sub RidimensionaAnteprima()
        Dim size As LTMMLib.ltmmCaptureSize = ltmmCapture.VideoCaptureSizes.Item(ltmmCapture.VideoCaptureSizes.Selection)
        Ridimensiona(ltmmCapture, New Size(size.Width, size.Height))
    End Sub

    ''' <summary>
    ''' Fits the control in pnlContent with the image's proportions, centred.
    ''' </summary>
    Private Sub Ridimensiona(ByVal control As Control, ByVal imageSize As Size)
        Dim area As Size = pnlContent.ClientSize
        If imageSize.Width / imageSize.Height > area.Width / area.Height Then
            control.Width = area.Width
            control.Height = imageSize.Height * area.Width / imageSize.Width
        Else
            control.Height = area.Height
            control.Width = imageSize.Width * area.Height / imageSize.Height
        End If
        control.Left = (area.Width - control.Width) \ 2
        control.Top = (area.Height - control.Height) \ 2
    End Sub

#End Region

#Region "Calibrazione"

    ''' <summary>
    ''' The inverse of PictureBox1_MouseUp's formula: a line from p1 to p2, drawn on a picture p3.X
    ''' wide, measures length with the scale stored here in slot calibrationNumber.
    ''' </summary>
    Private Sub CalculateAndSaveCalibration(ByVal length As Single, ByVal p1 As Point, ByVal p2 As Point, ByVal p3 As Point, ByVal name As String, ByVal unit As String, ByVal calibrationNumber As Integer)
        Dim scale As Single = length * p3.X / distancep1p2(p1, p2)

        calibration(calibrationNumber, 0) = (calibrationNumber + 1).ToString() + ". " + name
        calibration(calibrationNumber, 1) = scale.ToString(CultureInfo.InvariantCulture)
        calibration(calibrationNumber, 2) = unit

        SelectCalibration.Items(calibrationNumber) = calibration(calibrationNumber, 0)

        UserSettings.SetValue("Cal" + calibrationNumber.ToString(), calibration(calibrationNumber, 0))
        UserSettings.SetValue("Scale" + calibrationNumber.ToString(), calibration(calibrationNumber, 1))
        UserSettings.SetValue("Unit" + calibrationNumber.ToString(), calibration(calibrationNumber, 2))
    End Sub

#End Region

#Region "Stampa Report"

    ' Under Mono a page is written out after PrintPage returns, so the pictures it draws are kept
    ' until the print job ends.
    Private ReadOnly _printedImages As New List(Of Image)

    ''' <summary>
    ''' On every page: the logo, when its file exists, and the report's title beside it.
    ''' </summary>
    Private Function PrintHeader(ByVal e As PrintPageEventArgs) As Single
        Dim position As Single = e.MarginBounds.Top
        Dim height As Single = Me.GetRowHeight(e.MarginBounds) * 3
        Dim left As Single = e.MarginBounds.Left

        If File.Exists(LogoPath) Then
            Dim logo As Image = Image.FromFile(LogoPath)
            _printedImages.Add(logo)
            Dim width As Single = logo.Width * height / logo.Height
            e.Graphics.DrawImage(logo, left, position, width, height)
            left += width + Me.GetRowHeight(e.MarginBounds)
        End If

        Using font As New Font(Windows.Forms.Control.DefaultFont.FontFamily, 14, FontStyle.Bold)
            e.Graphics.DrawString(txtTitle.Text, font, Brushes.Black, left, position)
        End Using

        Return position + height + Me.GetRowHeight(e.MarginBounds)
    End Function

    Private Function PrintDate(ByVal position As Single, ByVal e As PrintPageEventArgs) As Single

        If Not String.IsNullOrEmpty(txtDate.Text) Then
            e.Graphics.DrawString(Label2.Text + " " + txtDate.Text, Windows.Forms.Control.DefaultFont, Brushes.Black, CSng(e.MarginBounds.Left), position)
            position += Me.GetRowHeight(e.MarginBounds)
        End If

        Return position

    End Function

    ''' <summary>
    ''' A copy of the image with its measures drawn in, as wide as the margins allow and no taller
    ''' than the rest of the page.
    ''' </summary>
    Private Function PrintImage(ByVal position As Single, ByVal e As PrintPageEventArgs) As Single
        Dim image As Image = CType(PictureBox1.Image.Clone(), Image)
        _printedImages.Add(image)
        InserisciLineeInImmagine(image)
        Dim width As Single = e.MarginBounds.Width
        Dim height As Single = image.Height * width / image.Width
        If height > e.MarginBounds.Bottom - position Then
            height = e.MarginBounds.Bottom - position
            width = image.Width * height / image.Height
        End If
        e.Graphics.DrawImage(image, e.MarginBounds.Left, position, width, height)
        Return position + height + Me.GetRowHeight(e.MarginBounds)
    End Function

    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
        For Each image As Image In _printedImages
            image.Dispose()
        Next
        _printedImages.Clear()
    End Sub

#End Region

End Class
