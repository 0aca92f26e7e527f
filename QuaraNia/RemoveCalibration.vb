' Lists calibration names from column 0 of a string array on numbered check boxes, disables those
' the helper reports as empty, and on OK gathers each checked box's Tag into SelectedPositions.
' The caller passes the array to the constructor, shows the form, then reads SelectedPositions
' after an OK result.
Imports System.Windows.Forms

Public Class RemoveCalibration

#Region "Field"

    Private _calibration As String(,)
    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so the Length check and Array.Resize work even
    ''' when nothing is checked.
    ''' </summary>
    Private _selectedPositions As Integer() = New Integer() {}

#End Region

#Region "Property"

    Public ReadOnly Property SelectedPositions() As Integer()
        Get
            Return _selectedPositions
        End Get
    End Property

#End Region

#Region "Constructor"

    Public Sub New(ByVal calibration As String(,))
        InitializeComponent()
        _calibration = calibration
    End Sub

#End Region

#Region "Sub"

    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("RemoveCalibration")
        Me.GroupBox1.Text = Messages.GetTraduzione("SelectCalibToRemove")
        Me.btnOk.Text = Messages.GetTraduzione("RemoveCalibrationOk")
        Me.btnCancel.Text = Messages.GetTraduzione("RemoveCalibrationCancel")
    End Sub

#End Region

#Region "Method"

    Private Sub RemoveCalibration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TraduciForm()

        For i As Integer = _calibration.GetLowerBound(0) To _calibration.GetUpperBound(0)
            ' Row i is shown on CheckBox(i + 1), whose Tag is i, so the array must be
            ' zero-based with at most 20 rows, or the lookup finds no control.
            Me.GroupBox1.Controls.Item("CheckBox" & (i + 1).ToString()).Text = _calibration(i, 0)
            ' A disabled box cannot be checked by the user, so an empty row cannot be picked for
            ' removal from the form.
            If CalibrationHelper.CalibrationIsEmpty(i, _calibration(i, 0)) Then
                Me.GroupBox1.Controls.Item("CheckBox" & (i + 1).ToString()).Enabled = False
            End If
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        For Each c As Control In Me.GroupBox1.Controls
            If TypeOf c Is CheckBox AndAlso DirectCast(c, CheckBox).Checked Then
                Array.Resize(_selectedPositions, _selectedPositions.Length + 1)
                ' Tag holds the zero-based row, so CheckBox3 adds position 2.
                _selectedPositions(_selectedPositions.GetUpperBound(0)) = Convert.ToInt32(c.Tag)
            End If
        Next

        ' With nothing checked, DialogResult stays unset and the form remains open after the
        ' message.
        If _selectedPositions.Length > 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            MessageBox.Show(Messages.GetMessage("CalibrationSelectPosition"))
        End If
    End Sub

#End Region

End Class
