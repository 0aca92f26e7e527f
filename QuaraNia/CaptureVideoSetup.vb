' Shows a setup dialog for a video capture: it collects the output AVI path, whether to compress
' and with which codec, the frame rate, and how long to capture. The constructor fills the codec
' and frame-rate lists from the capture control passed in. Load then sets the translated captions
' and adds the seconds/minutes units. The OK handler checks each field in turn and sets
' DialogResult to OK only when all pass. Callers then read the read-only properties, which parse
' the controls' text again.
Imports System.IO

Public Class CaptureVideoSetup

    Public ReadOnly Property FileName() As String
        Get
            Return txtFileName.Text
        End Get
    End Property

    Public ReadOnly Property UseCompression() As Boolean
        Get
            Return chkUseCompression.Checked
        End Get
    End Property

    Public ReadOnly Property Codec() As String
        Get
            Return cboCodec.Text
        End Get
    End Property

    Public ReadOnly Property FrameRate() As Double
        Get
            ' Parses the combo text rather than the selected item. The list holds whole numbers 0
            ' to 30, so text that is not a number makes Double.Parse throw.
            Return Double.Parse(cboFrameRate.Text)
        End Get
    End Property

    Public ReadOnly Property LifeTime() As Integer
        Get
            ' Valid only after the OK handler has accepted the field; before that, Integer.Parse
            ' can throw and the result can overflow.
            Return CInt(StopMilliseconds(Integer.Parse(txtStopCapture.Text)))
        End Get
    End Property

    ''' <summary>
    ''' Works in Long so that the product can be compared with Integer.MaxValue before any cast.
    ''' Index 1 is minutes, and index 0 or -1 is treated as seconds: 5 minutes gives 5*60*1000 =
    ''' 300000, while 5 seconds gives 5000.
    ''' </summary>
    Private Function StopMilliseconds(ByVal stopCapture As Long) As Long
        If cboUnitMeasureStop.SelectedIndex = 1 Then 'minutes
            stopCapture = stopCapture * 60
        End If
        Return stopCapture * 1000
    End Function

    Public Sub New(ByVal ax As AxLTMMLib.AxltmmCaptureCtrl)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()


        For I As Integer = 0 To ax.VideoCompressors.Count - 1
            cboCodec.Items.Add(ax.VideoCompressors.Item(I).FriendlyName())
        Next
        For I As Integer = 0 To cboCodec.Items.Count - 1
            If (ax.VideoCompressors.Item(I).FriendlyName.Equals("LEAD MPEG4 Encoder (2.0)", StringComparison.CurrentCultureIgnoreCase)) Then
                cboCodec.SelectedIndex = I
                Exit For
            End If
            If (ax.VideoCompressors.Item(I).FriendlyName.Equals("MJPEG Compressor", StringComparison.CurrentCultureIgnoreCase)) Then
                cboCodec.SelectedIndex = I
                Exit For
            End If
        Next

        For I As Integer = 0 To 30
            cboFrameRate.Items.Add(I.ToString())
        Next
        ' Compares as text, so only a whole rate from 0 to 30 matches. For example, 25 selects
        ' "25", but 29.97 falls to the else branch.
        If cboFrameRate.Items.Contains(ax.FrameRate.ToString()) Then
            cboFrameRate.Text = ax.FrameRate.ToString()
        Else
            MessageBox.Show(String.Format("Frame rate: {0}", ax.FrameRate))
            ' Index 15 holds "15" because the items start at 0.
            cboFrameRate.SelectedIndex = 15
        End If
    End Sub

    Private Sub btnSaveFileDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFileDialog.Click
        Using frmSaveFile As New SaveFileDialog
            frmSaveFile.Filter = "File avi (*.avi)|*.avi"
            frmSaveFile.Title = "Save video as"
            frmSaveFile.OverwritePrompt = True
            If frmSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtFileName.Text = frmSaveFile.FileName
            End If
        End Using
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Rejects an empty path and a path whose folder does not exist. The file itself need not
        ' exist.
        If txtFileName.Text.Length = 0 OrElse Not Directory.Exists(New FileInfo(txtFileName.Text).DirectoryName) Then
            MessageBox.Show(Messages.GetMessageFileNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtFileName.Focus()
            Return
        End If
        If cboFrameRate.SelectedIndex = -1 Then
            MessageBox.Show(Messages.GetMessageFrameNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            cboFrameRate.Focus()
            Return
        End If
        If chkUseCompression.Checked AndAlso (cboCodec.SelectedIndex = -1) Then
            MessageBox.Show(Messages.GetMessageCodecNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            cboCodec.Focus()
            Return
        End If
        ' LifeTime parses the text again: its milliseconds, the stop timer's interval, must be at
        ' least 1 and fit in an Integer.
        Dim stopTime As Integer
        ' Example in minutes: 40000 gives 40000*60*1000 = 2,400,000,000. That exceeds
        ' 2,147,483,647 and is rejected.
        If (txtStopCapture.Text Is Nothing) OrElse (txtStopCapture.Text.Length = 0) OrElse (Not Integer.TryParse(txtStopCapture.Text, stopTime)) OrElse stopTime < 1 OrElse StopMilliseconds(stopTime) > Integer.MaxValue Then
            MessageBox.Show(Messages.GetMessageStopCaptureNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            txtStopCapture.Focus()
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub chkUseCompression_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseCompression.CheckedChanged
        ' The codec list is usable only while compression is on, matching the check in the OK
        ' handler.
        cboCodec.Enabled = chkUseCompression.Checked
    End Sub

    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("CaptureVideoSetup")

        Me.lblFileName.Text = Messages.GetTraduzione("SaveVideoAs")
        Me.lblFrameRate.Text = Messages.GetTraduzione("FrameRate")
        Me.chkUseCompression.Text = Messages.GetTraduzione("UseCompression")
        Me.lblCodec.Text = Messages.GetTraduzione("Codec")
        Me.lblStop.Text = Messages.GetTraduzione("CaptureStop")

        Me.btnOk.Text = Messages.GetTraduzione("CaptureVideoSetupOk")
        Me.btnCancel.Text = Messages.GetTraduzione("CaptureVideoSetupCancel")

        ' Seconds must be added first and minutes second, because StopMilliseconds treats index 1
        ' as minutes.
        Me.cboUnitMeasureStop.Items.Add(Messages.GetTraduzione("Seconds"))
        Me.cboUnitMeasureStop.Items.Add(Messages.GetTraduzione("Minutes"))
    End Sub

    Private Sub CaptureVideoSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TraduciForm()
    End Sub
End Class
