<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridSetup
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
        Me.rbtGrid = New System.Windows.Forms.RadioButton()
        Me.rbtCircularGrid = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlGrid = New System.Windows.Forms.Panel()
        Me.txtCols = New System.Windows.Forms.TextBox()
        Me.txtRows = New System.Windows.Forms.TextBox()
        Me.pnlCircularGrid = New System.Windows.Forms.Panel()
        Me.txtCircles = New System.Windows.Forms.TextBox()
        Me.cboColore = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtNone = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.pnlColore = New System.Windows.Forms.Panel()
        Me.chkSaveWithImage = New System.Windows.Forms.CheckBox()
        Me.pnlGrid.SuspendLayout()
        Me.pnlCircularGrid.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlColore.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbtGrid
        '
        Me.rbtGrid.AutoSize = True
        Me.rbtGrid.Location = New System.Drawing.Point(12, 52)
        Me.rbtGrid.Name = "rbtGrid"
        Me.rbtGrid.Size = New System.Drawing.Size(113, 17)
        Me.rbtGrid.TabIndex = 1
        Me.rbtGrid.TabStop = True
        Me.rbtGrid.Text = "Griglia rettangolare"
        Me.rbtGrid.UseVisualStyleBackColor = True
        '
        'rbtCircularGrid
        '
        Me.rbtCircularGrid.AutoSize = True
        Me.rbtCircularGrid.Location = New System.Drawing.Point(12, 132)
        Me.rbtCircularGrid.Name = "rbtCircularGrid"
        Me.rbtCircularGrid.Size = New System.Drawing.Size(97, 17)
        Me.rbtCircularGrid.TabIndex = 2
        Me.rbtCircularGrid.TabStop = True
        Me.rbtCircularGrid.Text = "Griglia circolare"
        Me.rbtCircularGrid.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Numero di righe:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Numero di colonne:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Numero di cerchi:"
        '
        'pnlGrid
        '
        Me.pnlGrid.Controls.Add(Me.txtCols)
        Me.pnlGrid.Controls.Add(Me.txtRows)
        Me.pnlGrid.Controls.Add(Me.Label1)
        Me.pnlGrid.Controls.Add(Me.Label2)
        Me.pnlGrid.Location = New System.Drawing.Point(32, 72)
        Me.pnlGrid.Name = "pnlGrid"
        Me.pnlGrid.Size = New System.Drawing.Size(208, 56)
        Me.pnlGrid.TabIndex = 3
        '
        'txtCols
        '
        Me.txtCols.Location = New System.Drawing.Point(116, 28)
        Me.txtCols.Name = "txtCols"
        Me.txtCols.Size = New System.Drawing.Size(52, 20)
        Me.txtCols.TabIndex = 3
        '
        'txtRows
        '
        Me.txtRows.Location = New System.Drawing.Point(116, 4)
        Me.txtRows.Name = "txtRows"
        Me.txtRows.Size = New System.Drawing.Size(52, 20)
        Me.txtRows.TabIndex = 1
        '
        'pnlCircularGrid
        '
        Me.pnlCircularGrid.Controls.Add(Me.txtCircles)
        Me.pnlCircularGrid.Controls.Add(Me.Label3)
        Me.pnlCircularGrid.Location = New System.Drawing.Point(32, 152)
        Me.pnlCircularGrid.Name = "pnlCircularGrid"
        Me.pnlCircularGrid.Size = New System.Drawing.Size(208, 32)
        Me.pnlCircularGrid.TabIndex = 4
        '
        'txtCircles
        '
        Me.txtCircles.Location = New System.Drawing.Point(116, 4)
        Me.txtCircles.Name = "txtCircles"
        Me.txtCircles.Size = New System.Drawing.Size(52, 20)
        Me.txtCircles.TabIndex = 1
        '
        'cboColore
        '
        Me.cboColore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColore.FormattingEnabled = True
        Me.cboColore.Location = New System.Drawing.Point(52, 8)
        Me.cboColore.Name = "cboColore"
        Me.cboColore.Size = New System.Drawing.Size(200, 21)
        Me.cboColore.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Colore:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtNone)
        Me.GroupBox1.Controls.Add(Me.rbtGrid)
        Me.GroupBox1.Controls.Add(Me.rbtCircularGrid)
        Me.GroupBox1.Controls.Add(Me.pnlGrid)
        Me.GroupBox1.Controls.Add(Me.pnlCircularGrid)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(252, 188)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo Griglia"
        '
        'rbtNone
        '
        Me.rbtNone.AutoSize = True
        Me.rbtNone.Location = New System.Drawing.Point(12, 24)
        Me.rbtNone.Name = "rbtNone"
        Me.rbtNone.Size = New System.Drawing.Size(97, 17)
        Me.rbtNone.TabIndex = 0
        Me.rbtNone.TabStop = True
        Me.rbtNone.Text = "Nessuna griglia"
        Me.rbtNone.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(268, 32)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(268, 8)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(67, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'pnlColore
        '
        Me.pnlColore.Controls.Add(Me.cboColore)
        Me.pnlColore.Controls.Add(Me.Label4)
        Me.pnlColore.Location = New System.Drawing.Point(8, 196)
        Me.pnlColore.Name = "pnlColore"
        Me.pnlColore.Size = New System.Drawing.Size(268, 36)
        Me.pnlColore.TabIndex = 1
        '
        'chkSaveWithImage
        '
        Me.chkSaveWithImage.AutoSize = True
        Me.chkSaveWithImage.Location = New System.Drawing.Point(12, 244)
        Me.chkSaveWithImage.Name = "chkSaveWithImage"
        Me.chkSaveWithImage.Size = New System.Drawing.Size(166, 17)
        Me.chkSaveWithImage.TabIndex = 4
        Me.chkSaveWithImage.Text = "Salva la griglia con l'immagine"
        Me.chkSaveWithImage.UseVisualStyleBackColor = True
        '
        'GridSetup
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(345, 269)
        Me.Controls.Add(Me.chkSaveWithImage)
        Me.Controls.Add(Me.pnlColore)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GridSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grid setup"
        Me.pnlGrid.ResumeLayout(False)
        Me.pnlGrid.PerformLayout()
        Me.pnlCircularGrid.ResumeLayout(False)
        Me.pnlCircularGrid.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlColore.ResumeLayout(False)
        Me.pnlColore.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbtGrid As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCircularGrid As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents txtCols As System.Windows.Forms.TextBox
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents pnlCircularGrid As System.Windows.Forms.Panel
    Friend WithEvents txtCircles As System.Windows.Forms.TextBox
    Friend WithEvents cboColore As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents rbtNone As System.Windows.Forms.RadioButton
    Friend WithEvents pnlColore As System.Windows.Forms.Panel
    Friend WithEvents chkSaveWithImage As System.Windows.Forms.CheckBox
End Class
