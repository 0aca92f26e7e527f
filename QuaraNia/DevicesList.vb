''' <summary>
''' Lists the friendly names of the capture control's video devices in collection order and selects
''' the first entry when any exist. Load sets the translated captions. Double-clicking an entry acts
''' as pressing OK. OK sets DialogResult to OK only while an entry is selected, so the selected
''' index matches a position in the device collection.
''' </summary>
Public Class DevicesList

    Public Sub New(ByVal ax As AxLTMMLib.AxltmmCaptureCtrl)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        For I As Integer = 0 To ax.VideoDevices.Count - 1
            lstDevices.Items.Add(ax.VideoDevices.Item(I).FriendlyName)
        Next
        If lstDevices.Items.Count > 0 Then
            lstDevices.SelectedIndex = 0
        End If
    End Sub

    Private Sub lstDevices_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDevices.DoubleClick
        Me.btnOk.PerformClick()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If lstDevices.SelectedIndex <> -1 Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("DevicesList")
        Me.btnOk.Text = Messages.GetTraduzione("DevicesListOk")
        Me.btnCancel.Text = Messages.GetTraduzione("DevicesListCancel")
    End Sub

    Private Sub DevicesList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        TraduciForm()
    End Sub
End Class
