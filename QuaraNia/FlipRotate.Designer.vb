<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlipRotate
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlGradi = New System.Windows.Forms.Panel()
        Me.rbt270 = New System.Windows.Forms.RadioButton()
        Me.rbt180 = New System.Windows.Forms.RadioButton()
        Me.rbt90 = New System.Windows.Forms.RadioButton()
        Me.rbtRotate = New System.Windows.Forms.RadioButton()
        Me.rbtFlipV = New System.Windows.Forms.RadioButton()
        Me.rbtFlipH = New System.Windows.Forms.RadioButton()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.pnlGradi.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlGradi)
        Me.GroupBox1.Controls.Add(Me.rbtRotate)
        Me.GroupBox1.Controls.Add(Me.rbtFlipV)
        Me.GroupBox1.Controls.Add(Me.rbtFlipH)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 168)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Capovolgi o ruota"
        '
        'pnlGradi
        '
        Me.pnlGradi.Controls.Add(Me.rbt270)
        Me.pnlGradi.Controls.Add(Me.rbt180)
        Me.pnlGradi.Controls.Add(Me.rbt90)
        Me.pnlGradi.Location = New System.Drawing.Point(44, 92)
        Me.pnlGradi.Name = "pnlGradi"
        Me.pnlGradi.Size = New System.Drawing.Size(104, 68)
        Me.pnlGradi.TabIndex = 1
        '
        'rbt270
        '
        Me.rbt270.AutoSize = True
        Me.rbt270.Location = New System.Drawing.Point(8, 44)
        Me.rbt270.Name = "rbt270"
        Me.rbt270.Size = New System.Drawing.Size(47, 17)
        Me.rbt270.TabIndex = 2
        Me.rbt270.Text = "270°"
        Me.rbt270.UseVisualStyleBackColor = True
        '
        'rbt180
        '
        Me.rbt180.AutoSize = True
        Me.rbt180.Location = New System.Drawing.Point(8, 24)
        Me.rbt180.Name = "rbt180"
        Me.rbt180.Size = New System.Drawing.Size(47, 17)
        Me.rbt180.TabIndex = 1
        Me.rbt180.Text = "180°"
        Me.rbt180.UseVisualStyleBackColor = True
        '
        'rbt90
        '
        Me.rbt90.AutoSize = True
        Me.rbt90.Checked = True
        Me.rbt90.Location = New System.Drawing.Point(8, 4)
        Me.rbt90.Name = "rbt90"
        Me.rbt90.Size = New System.Drawing.Size(41, 17)
        Me.rbt90.TabIndex = 0
        Me.rbt90.TabStop = True
        Me.rbt90.Text = "90°"
        Me.rbt90.UseVisualStyleBackColor = True
        '
        'rbtRotate
        '
        Me.rbtRotate.AutoSize = True
        Me.rbtRotate.Location = New System.Drawing.Point(12, 72)
        Me.rbtRotate.Name = "rbtRotate"
        Me.rbtRotate.Size = New System.Drawing.Size(65, 17)
        Me.rbtRotate.TabIndex = 2
        Me.rbtRotate.Text = "Ruota di"
        Me.rbtRotate.UseVisualStyleBackColor = True
        '
        'rbtFlipV
        '
        Me.rbtFlipV.AutoSize = True
        Me.rbtFlipV.Location = New System.Drawing.Point(12, 48)
        Me.rbtFlipV.Name = "rbtFlipV"
        Me.rbtFlipV.Size = New System.Drawing.Size(138, 17)
        Me.rbtFlipV.TabIndex = 1
        Me.rbtFlipV.Text = "Capovolgi verticalmente"
        Me.rbtFlipV.UseVisualStyleBackColor = True
        '
        'rbtFlipH
        '
        Me.rbtFlipH.AutoSize = True
        Me.rbtFlipH.Checked = True
        Me.rbtFlipH.Location = New System.Drawing.Point(12, 24)
        Me.rbtFlipH.Name = "rbtFlipH"
        Me.rbtFlipH.Size = New System.Drawing.Size(148, 17)
        Me.rbtFlipH.TabIndex = 0
        Me.rbtFlipH.TabStop = True
        Me.rbtFlipH.Text = "Capovolgi orizzontalmente"
        Me.rbtFlipH.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(212, 8)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(212, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Annulla"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'FlipRotate
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(295, 178)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FlipRotate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Capovolgi o ruota"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlGradi.ResumeLayout(False)
        Me.pnlGradi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlGradi As System.Windows.Forms.Panel
    Friend WithEvents rbt270 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt180 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt90 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtRotate As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFlipV As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFlipH As System.Windows.Forms.RadioButton
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
