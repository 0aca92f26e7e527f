' Collects where, how often and how long to capture, and turns the entries into the units
' CaptureImages uses: a folder ending in the directory separator, an interval in milliseconds and
' a lifetime in seconds. btnOk_Click checks the three fields and only then sets DialogResult to
' OK. The properties parse the text with Integer.Parse, so callers should read them only after
' that. The load handler fills the unit lists before selecting their first entries, because the
' indices depend on the item order.
Imports System.Windows.Forms

Public Class CaptureImagesSetup
    Public ReadOnly Property Folder() As String
        Get
            Dim path = Me.txtFolder.Text
            ' CaptureImages joins the folder and file name directly, so the path must end in the
            ' directory separator.
            If path.Substring((path.Length - 1), 1) <> IO.Path.DirectorySeparatorChar Then
                path += IO.Path.DirectorySeparatorChar
            End If
            Return path
        End Get
    End Property
    Public ReadOnly Property Interval() As Integer
        Get
            ' The base unit is tenths of a second, so the entry times 100 is milliseconds; index 1
            ' (seconds) multiplies again by 10 and index 2 (minutes) by 600, so 5 minutes gives 5
            ' × 100 × 600 = 300000.
            Dim val = Integer.Parse(Me.txtInterval.Text) * 100
            If cboUnitMeasureCapture.SelectedIndex = 1 Then
                val *= 10
            ElseIf cboUnitMeasureCapture.SelectedIndex = 2 Then
                val *= (10 * 60)
            End If
            Return val
        End Get
    End Property

    Public ReadOnly Property LifeTime As Integer
        Get
            ' Seconds by default; index 1 (minutes) multiplies by 60 and index 2 (hours) by 3600,
            ' so 2 hours gives 7200.
            Dim val = Integer.Parse(Me.txtStopCapture.Text)
            If cboUnitMeasureStop.SelectedIndex = 1 Then
                val *= 60
            ElseIf cboUnitMeasureStop.SelectedIndex = 2 Then
                val *= (60 * 60)
            End If
            Return val
        End Get
    End Property
    Private Sub btnSelectFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectFolder.Click
        Using fb As New System.Windows.Forms.FolderBrowserDialog
            If fb.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtFolder.Text = fb.SelectedPath
            End If
        End Using
    End Sub
    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        ' The folder must already exist, since CaptureImages lists and writes files there.
        If Me.txtFolder.Text.Length = 0 OrElse Not System.IO.Directory.Exists(Me.txtFolder.Text) Then
            MessageBox.Show(Messages.GetMessageFolderNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtFolder.Focus()
            Exit Sub
        End If
        Dim value As Integer = 0
        ' The interval is the capture timer's period, which must be at least 1.
        If Me.txtInterval.Text.Length = 0 OrElse Not Integer.TryParse(Me.txtInterval.Text, value) OrElse value < 1 Then
            MessageBox.Show(Messages.GetMessageIntervalNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtInterval.Focus()
            Exit Sub
        End If
        ' This field only has to parse as an integer; the parsed value is not kept.
        If Me.txtStopCapture.Text.Length = 0 OrElse Not Integer.TryParse(Me.txtStopCapture.Text, value) Then
            MessageBox.Show(Messages.GetMessageStopCaptureNotValid(), MyLibrary.GetAssemblyTitle(), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.txtStopCapture.Focus()
            Exit Sub
        End If
        ' Setting DialogResult closes the modal dialog and reports OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
    Private Sub CaptureImagesSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.TraduciForm()
        Me.cboUnitMeasureCapture.SelectedIndex = 0
        Me.cboUnitMeasureStop.SelectedIndex = 0
    End Sub
    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("CaptureImageSetup")
        Me.lblFolder.Text = Messages.GetTraduzione("SaveImagesInFolder")
        Me.lblInterval.Text = Messages.GetTraduzione("CaptureInterval")
        Me.lblStop.Text = Messages.GetTraduzione("CaptureStop")
        Me.btnOk.Text = Messages.GetTraduzione("CaptureImageSetupOk")
        Me.btnCancel.Text = Messages.GetTraduzione("CaptureImageSetupCancel")
        ' The order of these items must match the SelectedIndex checks in Interval and LifeTime.
        Me.cboUnitMeasureCapture.Items.Add("1/10 " + Messages.GetTraduzione("Seconds"))
        Me.cboUnitMeasureCapture.Items.Add(Messages.GetTraduzione("Seconds"))
        Me.cboUnitMeasureCapture.Items.Add(Messages.GetTraduzione("Minutes"))
        Me.cboUnitMeasureStop.Items.Add(Messages.GetTraduzione("Seconds"))
        Me.cboUnitMeasureStop.Items.Add(Messages.GetTraduzione("Minutes"))
        Me.cboUnitMeasureStop.Items.Add(Messages.GetTraduzione("Hours"))
    End Sub
End Class
