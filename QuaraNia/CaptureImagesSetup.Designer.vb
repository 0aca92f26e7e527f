<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureImagesSetup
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
        Me.components = New System.ComponentModel.Container()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.btnSelectFolder = New System.Windows.Forms.Button()
        Me.lblInterval = New System.Windows.Forms.Label()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.cboUnitMeasureCapture = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboUnitMeasureStop = New System.Windows.Forms.ComboBox()
        Me.txtStopCapture = New System.Windows.Forms.TextBox()
        Me.lblStop = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblFolder
        '
        Me.lblFolder.AutoSize = True
        Me.lblFolder.Location = New System.Drawing.Point(8, 12)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(111, 13)
        Me.lblFolder.TabIndex = 0
        Me.lblFolder.Text = "Save images in folder:"
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(128, 8)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(224, 20)
        Me.txtFolder.TabIndex = 1
        '
        'btnSelectFolder
        '
        Me.btnSelectFolder.Location = New System.Drawing.Point(360, 8)
        Me.btnSelectFolder.Name = "btnSelectFolder"
        Me.btnSelectFolder.Size = New System.Drawing.Size(32, 20)
        Me.btnSelectFolder.TabIndex = 2
        Me.btnSelectFolder.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnSelectFolder, "Select folder")
        Me.btnSelectFolder.UseVisualStyleBackColor = True
        '
        'lblInterval
        '
        Me.lblInterval.AutoSize = True
        Me.lblInterval.Location = New System.Drawing.Point(8, 40)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.Size = New System.Drawing.Size(112, 13)
        Me.lblInterval.TabIndex = 3
        Me.lblInterval.Text = "Capture images every "
        '
        'txtInterval
        '
        Me.txtInterval.Location = New System.Drawing.Point(128, 36)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(42, 20)
        Me.txtInterval.TabIndex = 4
        '
        'cboUnitMeasureCapture
        '
        Me.cboUnitMeasureCapture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitMeasureCapture.FormattingEnabled = True
        Me.cboUnitMeasureCapture.Location = New System.Drawing.Point(176, 36)
        Me.cboUnitMeasureCapture.Name = "cboUnitMeasureCapture"
        Me.cboUnitMeasureCapture.Size = New System.Drawing.Size(96, 21)
        Me.cboUnitMeasureCapture.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(300, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 24)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(224, 100)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 24)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'cboUnitMeasureStop
        '
        Me.cboUnitMeasureStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUnitMeasureStop.FormattingEnabled = True
        Me.cboUnitMeasureStop.Location = New System.Drawing.Point(176, 64)
        Me.cboUnitMeasureStop.Name = "cboUnitMeasureStop"
        Me.cboUnitMeasureStop.Size = New System.Drawing.Size(96, 21)
        Me.cboUnitMeasureStop.TabIndex = 8
        '
        'txtStopCapture
        '
        Me.txtStopCapture.Location = New System.Drawing.Point(128, 64)
        Me.txtStopCapture.Name = "txtStopCapture"
        Me.txtStopCapture.Size = New System.Drawing.Size(42, 20)
        Me.txtStopCapture.TabIndex = 7
        '
        'lblStop
        '
        Me.lblStop.AutoSize = True
        Me.lblStop.Location = New System.Drawing.Point(8, 68)
        Me.lblStop.Name = "lblStop"
        Me.lblStop.Size = New System.Drawing.Size(92, 13)
        Me.lblStop.TabIndex = 6
        Me.lblStop.Text = "Stop capture after"
        '
        'CaptureImagesSetup
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(402, 135)
        Me.Controls.Add(Me.cboUnitMeasureStop)
        Me.Controls.Add(Me.txtStopCapture)
        Me.Controls.Add(Me.lblStop)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboUnitMeasureCapture)
        Me.Controls.Add(Me.txtInterval)
        Me.Controls.Add(Me.lblInterval)
        Me.Controls.Add(Me.btnSelectFolder)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.lblFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CaptureImagesSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capture Images Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFolder As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectFolder As System.Windows.Forms.Button
    Friend WithEvents lblInterval As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents cboUnitMeasureCapture As System.Windows.Forms.ComboBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cboUnitMeasureStop As System.Windows.Forms.ComboBox
    Friend WithEvents txtStopCapture As System.Windows.Forms.TextBox
    Friend WithEvents lblStop As System.Windows.Forms.Label
End Class
