<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureVideoSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOk = New System.Windows.Forms.Button
        Me.cboFrameRate = New System.Windows.Forms.ComboBox
        Me.lblFrameRate = New System.Windows.Forms.Label
        Me.btnSaveFileDialog = New System.Windows.Forms.Button
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.lblFileName = New System.Windows.Forms.Label
        Me.cboCodec = New System.Windows.Forms.ComboBox
        Me.lblCodec = New System.Windows.Forms.Label
        Me.chkUseCompression = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboUnitMeasureStop = New System.Windows.Forms.ComboBox
        Me.txtStopCapture = New System.Windows.Forms.TextBox
        Me.lblStop = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(304, 152)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(228, 152)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 24)
        Me.btnOk.TabIndex = 12
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'cboFrameRate
        '
        Me.cboFrameRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFrameRate.FormattingEnabled = True
        Me.cboFrameRate.Location = New System.Drawing.Point(104, 36)
        Me.cboFrameRate.Name = "cboFrameRate"
        Me.cboFrameRate.Size = New System.Drawing.Size(52, 21)
        Me.cboFrameRate.TabIndex = 4
        '
        'lblFrameRate
        '
        Me.lblFrameRate.AutoSize = True
        Me.lblFrameRate.Location = New System.Drawing.Point(8, 40)
        Me.lblFrameRate.Name = "lblFrameRate"
        Me.lblFrameRate.Size = New System.Drawing.Size(57, 13)
        Me.lblFrameRate.TabIndex = 3
        Me.lblFrameRate.Text = "Frame rate"
        '
        'btnSaveFileDialog
        '
        Me.btnSaveFileDialog.Location = New System.Drawing.Point(364, 8)
        Me.btnSaveFileDialog.Name = "btnSaveFileDialog"
        Me.btnSaveFileDialog.Size = New System.Drawing.Size(32, 20)
        Me.btnSaveFileDialog.TabIndex = 2
        Me.btnSaveFileDialog.Text = "..."
        Me.btnSaveFileDialog.UseVisualStyleBackColor = True
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(104, 8)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(256, 20)
        Me.txtFileName.TabIndex = 1
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(8, 12)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(75, 13)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "Save video as"
        '
        'cboCodec
        '
        Me.cboCodec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCodec.FormattingEnabled = True
        Me.cboCodec.Location = New System.Drawing.Point(104, 92)
        Me.cboCodec.Name = "cboCodec"
        Me.cboCodec.Size = New System.Drawing.Size(228, 21)
        Me.cboCodec.TabIndex = 8
        '
        'lblCodec
        '
        Me.lblCodec.AutoSize = True
        Me.lblCodec.Location = New System.Drawing.Point(8, 96)
        Me.lblCodec.Name = "lblCodec"
        Me.lblCodec.Size = New System.Drawing.Size(38, 13)
        Me.lblCodec.TabIndex = 7
        Me.lblCodec.Text = "Codec"
        '
        'chkUseCompression
        '
        Me.chkUseCompression.AutoSize = True
        Me.chkUseCompression.Checked = True
        Me.chkUseCompression.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseCompression.Location = New System.Drawing.Point(8, 64)
        Me.chkUseCompression.Name = "chkUseCompression"
        Me.chkUseCompression.Size = New System.Drawing.Size(107, 17)
        Me.chkUseCompression.TabIndex = 6
        Me.chkUseCompression.Text = "Use compression"
        Me.chkUseCompression.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "fps"
        '
        'cboUnitMeasureStop
        '
        Me.cboUnitMeasureStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitMeasureStop.FormattingEnabled = True
        Me.cboUnitMeasureStop.Location = New System.Drawing.Point(152, 120)
        Me.cboUnitMeasureStop.Name = "cboUnitMeasureStop"
        Me.cboUnitMeasureStop.Size = New System.Drawing.Size(96, 21)
        Me.cboUnitMeasureStop.TabIndex = 11
        '
        'txtStopCapture
        '
        Me.txtStopCapture.Location = New System.Drawing.Point(104, 120)
        Me.txtStopCapture.Name = "txtStopCapture"
        Me.txtStopCapture.Size = New System.Drawing.Size(42, 20)
        Me.txtStopCapture.TabIndex = 10
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(8, 124)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(92, 13)
        Me.lblStop.TabIndex = 9
        Me.lblStop.Text = "Stop capture after"
        '
        'CaptureVideoSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 187)
        Me.Controls.Add(Me.cboUnitMeasureStop)
        Me.Controls.Add(Me.txtStopCapture)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkUseCompression)
        Me.Controls.Add(Me.cboCodec)
        Me.Controls.Add(Me.lblCodec)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboFrameRate)
        Me.Controls.Add(Me.lblFrameRate)
        Me.Controls.Add(Me.btnSaveFileDialog)
        Me.Controls.Add(Me.txtFileName)
        Me.Controls.Add(Me.lblFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CaptureVideoSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capture Video Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cboFrameRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblFrameRate As System.Windows.Forms.Label
    Friend WithEvents btnSaveFileDialog As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents cboCodec As System.Windows.Forms.ComboBox
    Friend WithEvents lblCodec As System.Windows.Forms.Label
    Friend WithEvents chkUseCompression As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboUnitMeasureStop As System.Windows.Forms.ComboBox
    Friend WithEvents txtStopCapture As System.Windows.Forms.TextBox
    Friend WithEvents lblStop As System.Windows.Forms.Label
End Class
