Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.pnlDati = New System.Windows.Forms.Panel
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.DeleteAll = New System.Windows.Forms.Button
        Me.txtAuxiliary = New System.Windows.Forms.TextBox
        Me.Title = New System.Windows.Forms.Label
        Me.Measurements = New System.Windows.Forms.Label
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.Delete = New System.Windows.Forms.Button
        Me.txtOperator = New System.Windows.Forms.TextBox
        Me.lstMeasures = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDate = New System.Windows.Forms.TextBox
        Me.pnlContent = New System.Windows.Forms.Panel
        Me.ltmmCapture = New AxLTMMLib.AxltmmCaptureCtrl
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsslblIniFile = New System.Windows.Forms.ToolStripStatusLabel
        Me.tsslblDevice = New System.Windows.Forms.ToolStripStatusLabel
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.OpenNewLogo = New System.Windows.Forms.OpenFileDialog
        Me.OpenImageFile = New System.Windows.Forms.OpenFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmniShowLiveVideo = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveAsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiSelectSourceAndCapture = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportImageFromFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeasurementsToTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmniRotate = New System.Windows.Forms.ToolStripMenuItem
        Me.PointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeasureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.CalibrateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddNewCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RenameCalibrationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangeLanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangePrintLogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.OpenRep = New System.Windows.Forms.ToolStripButton
        Me.SaveReport = New System.Windows.Forms.ToolStripButton
        Me.PrintRe = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnShowLiveVideo = New System.Windows.Forms.ToolStripButton
        Me.ImportImageButton = New System.Windows.Forms.ToolStripButton
        Me.ExportImageButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbtnRotate = New System.Windows.Forms.ToolStripButton
        Me.MeasureOptionsButton = New System.Windows.Forms.ToolStripSplitButton
        Me.AddCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinearMeasureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndicateButton = New System.Windows.Forms.ToolStripButton
        Me.MeasurementColour = New System.Windows.Forms.ToolStripSplitButton
        Me.BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WhiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MagentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CyanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtnGrid = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.SelectCalibration = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.tscboFormats = New System.Windows.Forms.ToolStripComboBox
        Me.tsbtnSettings = New System.Windows.Forms.ToolStripButton
        Me.tsbtnCaptureImage = New System.Windows.Forms.ToolStripButton
        Me.tsbtnCaptureImages = New System.Windows.Forms.ToolStripButton
        Me.tsbtnCaptureVideo = New System.Windows.Forms.ToolStripButton
        Me.tsbtnStop = New System.Windows.Forms.ToolStripButton
        Me.tsbtnFullScreen = New System.Windows.Forms.ToolStripButton
        Me.tsbtnRotateLive = New System.Windows.Forms.ToolStripButton
        Me.tmrStopVideo = New System.Windows.Forms.Timer(Me.components)
        Me.pnlDati.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContent.SuspendLayout()
        CType(Me.ltmmCapture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDati
        '
        Me.pnlDati.Controls.Add(Me.txtComments)
        Me.pnlDati.Controls.Add(Me.txtTitle)
        Me.pnlDati.Controls.Add(Me.PictureBox2)
        Me.pnlDati.Controls.Add(Me.Label3)
        Me.pnlDati.Controls.Add(Me.Button1)
        Me.pnlDati.Controls.Add(Me.RadioButton1)
        Me.pnlDati.Controls.Add(Me.Label4)
        Me.pnlDati.Controls.Add(Me.Label2)
        Me.pnlDati.Controls.Add(Me.DeleteAll)
        Me.pnlDati.Controls.Add(Me.txtAuxiliary)
        Me.pnlDati.Controls.Add(Me.Title)
        Me.pnlDati.Controls.Add(Me.Measurements)
        Me.pnlDati.Controls.Add(Me.RadioButton3)
        Me.pnlDati.Controls.Add(Me.Delete)
        Me.pnlDati.Controls.Add(Me.txtOperator)
        Me.pnlDati.Controls.Add(Me.lstMeasures)
        Me.pnlDati.Controls.Add(Me.Label1)
        Me.pnlDati.Controls.Add(Me.txtDate)
        Me.pnlDati.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlDati.Location = New System.Drawing.Point(0, 63)
        Me.pnlDati.Name = "pnlDati"
        Me.pnlDati.Size = New System.Drawing.Size(272, 671)
        Me.pnlDati.TabIndex = 31
        '
        'txtComments
        '
        Me.txtComments.AcceptsReturn = True
        Me.txtComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtComments.Location = New System.Drawing.Point(8, 492)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(256, 172)
        Me.txtComments.TabIndex = 10
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(80, 8)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(174, 20)
        Me.txtTitle.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(96, 756)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(156, 62)
        Me.PictureBox2.TabIndex = 29
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(8, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Operator:"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button1.Location = New System.Drawing.Point(141, 416)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(41, 43)
        Me.Button1.TabIndex = 28
        Me.Button1.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton1.Location = New System.Drawing.Point(108, 786)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(122, 17)
        Me.RadioButton1.TabIndex = 16
        Me.RadioButton1.Text = "Measure/ Draw Line"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 474)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Comments:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Date:"
        '
        'DeleteAll
        '
        Me.DeleteAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DeleteAll.Location = New System.Drawing.Point(71, 416)
        Me.DeleteAll.Name = "DeleteAll"
        Me.DeleteAll.Size = New System.Drawing.Size(64, 43)
        Me.DeleteAll.TabIndex = 26
        Me.DeleteAll.Text = "Delete All"
        Me.DeleteAll.UseVisualStyleBackColor = True
        '
        'txtAuxiliary
        '
        Me.txtAuxiliary.Location = New System.Drawing.Point(80, 86)
        Me.txtAuxiliary.Name = "txtAuxiliary"
        Me.txtAuxiliary.Size = New System.Drawing.Size(174, 20)
        Me.txtAuxiliary.TabIndex = 7
        '
        'Title
        '
        Me.Title.AutoSize = True
        Me.Title.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Title.Location = New System.Drawing.Point(8, 11)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(30, 13)
        Me.Title.TabIndex = 6
        Me.Title.Text = "Title:"
        '
        'Measurements
        '
        Me.Measurements.AutoSize = True
        Me.Measurements.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Measurements.Location = New System.Drawing.Point(8, 128)
        Me.Measurements.Name = "Measurements"
        Me.Measurements.Size = New System.Drawing.Size(79, 13)
        Me.Measurements.TabIndex = 27
        Me.Measurements.Text = "Measurements:"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Checked = True
        Me.RadioButton3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton3.Location = New System.Drawing.Point(108, 768)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(49, 17)
        Me.RadioButton3.TabIndex = 18
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Point"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'Delete
        '
        Me.Delete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Delete.Location = New System.Drawing.Point(8, 416)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(57, 43)
        Me.Delete.TabIndex = 25
        Me.Delete.Text = "Delete"
        Me.Delete.UseVisualStyleBackColor = True
        '
        'txtOperator
        '
        Me.txtOperator.Location = New System.Drawing.Point(80, 60)
        Me.txtOperator.Name = "txtOperator"
        Me.txtOperator.Size = New System.Drawing.Size(174, 20)
        Me.txtOperator.TabIndex = 5
        '
        'lstMeasures
        '
        Me.lstMeasures.FormattingEnabled = True
        Me.lstMeasures.Location = New System.Drawing.Point(8, 144)
        Me.lstMeasures.Name = "lstMeasures"
        Me.lstMeasures.Size = New System.Drawing.Size(256, 264)
        Me.lstMeasures.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Auxilliary:"
        '
        'txtDate
        '
        Me.txtDate.Location = New System.Drawing.Point(80, 34)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(174, 20)
        Me.txtDate.TabIndex = 4
        '
        'pnlContent
        '
        Me.pnlContent.Controls.Add(Me.ltmmCapture)
        Me.pnlContent.Controls.Add(Me.PictureBox1)
        Me.pnlContent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContent.Location = New System.Drawing.Point(272, 63)
        Me.pnlContent.Name = "pnlContent"
        Me.pnlContent.Size = New System.Drawing.Size(936, 671)
        Me.pnlContent.TabIndex = 32
        '
        'ltmmCapture
        '
        Me.ltmmCapture.Location = New System.Drawing.Point(24, 52)
        Me.ltmmCapture.Name = "ltmmCapture"
        Me.ltmmCapture.OcxState = CType(resources.GetObject("ltmmCapture.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ltmmCapture.Size = New System.Drawing.Size(640, 480)
        Me.ltmmCapture.TabIndex = 40
        Me.ltmmCapture.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(4, 44)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(800, 600)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblIniFile, Me.tsslblDevice})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 734)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1208, 22)
        Me.StatusStrip1.TabIndex = 33
        '
        'tsslblIniFile
        '
        Me.tsslblIniFile.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsslblIniFile.Name = "tsslblIniFile"
        Me.tsslblIniFile.Size = New System.Drawing.Size(4, 17)
        '
        'tsslblDevice
        '
        Me.tsslblDevice.Name = "tsslblDevice"
        Me.tsslblDevice.Size = New System.Drawing.Size(0, 17)
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1208, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureToolStripMenuItem, Me.tsmniShowLiveVideo, Me.OpenMenu, Me.ToolStripSeparator1, Me.SaveAsMenu, Me.ToolStripSeparator2, Me.tsmiSelectSourceAndCapture, Me.ImportImageFromFile, Me.ExportToolStripMenuItem, Me.ToolStripSeparator3, Me.PrintToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CaptureToolStripMenuItem.Text = "Select Source and Capture..."
        Me.CaptureToolStripMenuItem.Visible = False
        '
        'tsmniShowLiveVideo
        '
        Me.tsmniShowLiveVideo.Name = "tsmniShowLiveVideo"
        Me.tsmniShowLiveVideo.Size = New System.Drawing.Size(221, 22)
        Me.tsmniShowLiveVideo.Text = "Show Live Video"
        '
        'OpenMenu
        '
        Me.OpenMenu.Name = "OpenMenu"
        Me.OpenMenu.Size = New System.Drawing.Size(221, 22)
        Me.OpenMenu.Text = "Open Report..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'SaveAsMenu
        '
        Me.SaveAsMenu.Name = "SaveAsMenu"
        Me.SaveAsMenu.Size = New System.Drawing.Size(221, 22)
        Me.SaveAsMenu.Text = "Save Report As..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'tsmiSelectSourceAndCapture
        '
        Me.tsmiSelectSourceAndCapture.Name = "tsmiSelectSourceAndCapture"
        Me.tsmiSelectSourceAndCapture.Size = New System.Drawing.Size(221, 22)
        Me.tsmiSelectSourceAndCapture.Text = "Select Source and Capture"
        '
        'ImportImageFromFile
        '
        Me.ImportImageFromFile.Name = "ImportImageFromFile"
        Me.ImportImageFromFile.Size = New System.Drawing.Size(221, 22)
        Me.ImportImageFromFile.Text = "Import Image From File..."
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImageToFileToolStripMenuItem, Me.MeasurementsToTableToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'ImageToFileToolStripMenuItem
        '
        Me.ImageToFileToolStripMenuItem.Name = "ImageToFileToolStripMenuItem"
        Me.ImageToFileToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ImageToFileToolStripMenuItem.Text = "Image to File..."
        '
        'MeasurementsToTableToolStripMenuItem
        '
        Me.MeasurementsToTableToolStripMenuItem.Name = "MeasurementsToTableToolStripMenuItem"
        Me.MeasurementsToTableToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.MeasurementsToTableToolStripMenuItem.Text = "Measurements to Table..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(218, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.PrintToolStripMenuItem.Text = "Print..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(218, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ExitToolStripMenuItem.Text = "Exit Galtalin Report"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmniRotate, Me.PointToolStripMenuItem, Me.MeasureToolStripMenuItem, Me.ToolStripSeparator5, Me.CalibrateToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'tsmniRotate
        '
        Me.tsmniRotate.Name = "tsmniRotate"
        Me.tsmniRotate.Size = New System.Drawing.Size(171, 22)
        Me.tsmniRotate.Text = "Fllip/Rotate Image"
        '
        'PointToolStripMenuItem
        '
        Me.PointToolStripMenuItem.Name = "PointToolStripMenuItem"
        Me.PointToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PointToolStripMenuItem.Text = "Indicate Object"
        '
        'MeasureToolStripMenuItem
        '
        Me.MeasureToolStripMenuItem.Name = "MeasureToolStripMenuItem"
        Me.MeasureToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.MeasureToolStripMenuItem.Text = "Measure"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'CalibrateToolStripMenuItem
        '
        Me.CalibrateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewCalibrationToolStripMenuItem, Me.RemoveCalibrationToolStripMenuItem, Me.RenameCalibrationsToolStripMenuItem})
        Me.CalibrateToolStripMenuItem.Name = "CalibrateToolStripMenuItem"
        Me.CalibrateToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.CalibrateToolStripMenuItem.Text = "Calibrate"
        '
        'AddNewCalibrationToolStripMenuItem
        '
        Me.AddNewCalibrationToolStripMenuItem.Name = "AddNewCalibrationToolStripMenuItem"
        Me.AddNewCalibrationToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AddNewCalibrationToolStripMenuItem.Text = "Add New Calibration..."
        '
        'RemoveCalibrationToolStripMenuItem
        '
        Me.RemoveCalibrationToolStripMenuItem.Name = "RemoveCalibrationToolStripMenuItem"
        Me.RemoveCalibrationToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RemoveCalibrationToolStripMenuItem.Text = "Remove Calibrations..."
        '
        'RenameCalibrationsToolStripMenuItem
        '
        Me.RenameCalibrationsToolStripMenuItem.Name = "RenameCalibrationsToolStripMenuItem"
        Me.RenameCalibrationsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RenameCalibrationsToolStripMenuItem.Text = "Rename Calibrations..."
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeLanguageToolStripMenuItem, Me.ChangePrintLogoToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "Options"
        '
        'ChangeLanguageToolStripMenuItem
        '
        Me.ChangeLanguageToolStripMenuItem.Name = "ChangeLanguageToolStripMenuItem"
        Me.ChangeLanguageToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ChangeLanguageToolStripMenuItem.Text = "Change Language..."
        '
        'ChangePrintLogoToolStripMenuItem
        '
        Me.ChangePrintLogoToolStripMenuItem.Name = "ChangePrintLogoToolStripMenuItem"
        Me.ChangePrintLogoToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ChangePrintLogoToolStripMenuItem.Text = "Change Print Logo..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(130, 22)
        Me.HelpToolStripMenuItem1.Text = "Help Index"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenRep, Me.SaveReport, Me.PrintRe, Me.ToolStripSeparator7, Me.tsbtnShowLiveVideo, Me.ImportImageButton, Me.ExportImageButton, Me.ToolStripSeparator9, Me.tsbtnRotate, Me.MeasureOptionsButton, Me.IndicateButton, Me.MeasurementColour, Me.tsbtnGrid, Me.ToolStripSeparator8, Me.ToolStripLabel1, Me.SelectCalibration, Me.ToolStripSeparator6, Me.tscboFormats, Me.tsbtnSettings, Me.tsbtnCaptureImage, Me.tsbtnCaptureImages, Me.tsbtnCaptureVideo, Me.tsbtnStop, Me.tsbtnFullScreen, Me.tsbtnRotateLive})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1208, 39)
        Me.ToolStrip2.TabIndex = 35
        '
        'OpenRep
        '
        Me.OpenRep.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenRep.Image = CType(resources.GetObject("OpenRep.Image"), System.Drawing.Image)
        Me.OpenRep.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpenRep.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenRep.Name = "OpenRep"
        Me.OpenRep.Size = New System.Drawing.Size(32, 36)
        Me.OpenRep.Text = "Open Report"
        '
        'SaveReport
        '
        Me.SaveReport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveReport.Image = CType(resources.GetObject("SaveReport.Image"), System.Drawing.Image)
        Me.SaveReport.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveReport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveReport.Name = "SaveReport"
        Me.SaveReport.Size = New System.Drawing.Size(32, 36)
        Me.SaveReport.Text = "Save Report"
        '
        'PrintRe
        '
        Me.PrintRe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintRe.Image = CType(resources.GetObject("PrintRe.Image"), System.Drawing.Image)
        Me.PrintRe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintRe.Name = "PrintRe"
        Me.PrintRe.Size = New System.Drawing.Size(32, 36)
        Me.PrintRe.Text = "Print Report"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 39)
        '
        'tsbtnShowLiveVideo
        '
        Me.tsbtnShowLiveVideo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnShowLiveVideo.Image = CType(resources.GetObject("tsbtnShowLiveVideo.Image"), System.Drawing.Image)
        Me.tsbtnShowLiveVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnShowLiveVideo.Name = "tsbtnShowLiveVideo"
        Me.tsbtnShowLiveVideo.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnShowLiveVideo.Text = "Show live video"
        '
        'ImportImageButton
        '
        Me.ImportImageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ImportImageButton.Image = CType(resources.GetObject("ImportImageButton.Image"), System.Drawing.Image)
        Me.ImportImageButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ImportImageButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ImportImageButton.Name = "ImportImageButton"
        Me.ImportImageButton.Size = New System.Drawing.Size(36, 36)
        Me.ImportImageButton.Text = "Import Image From File"
        '
        'ExportImageButton
        '
        Me.ExportImageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExportImageButton.Image = CType(resources.GetObject("ExportImageButton.Image"), System.Drawing.Image)
        Me.ExportImageButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ExportImageButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportImageButton.Name = "ExportImageButton"
        Me.ExportImageButton.Size = New System.Drawing.Size(36, 36)
        Me.ExportImageButton.Text = "Export Image to File"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 39)
        '
        'tsbtnRotate
        '
        Me.tsbtnRotate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRotate.Image = CType(resources.GetObject("tsbtnRotate.Image"), System.Drawing.Image)
        Me.tsbtnRotate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRotate.Name = "tsbtnRotate"
        Me.tsbtnRotate.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnRotate.Text = "Flip/Rotate Image"
        '
        'MeasureOptionsButton
        '
        Me.MeasureOptionsButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MeasureOptionsButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddCalibrationToolStripMenuItem, Me.LinearMeasureToolStripMenuItem})
        Me.MeasureOptionsButton.Image = CType(resources.GetObject("MeasureOptionsButton.Image"), System.Drawing.Image)
        Me.MeasureOptionsButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MeasureOptionsButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MeasureOptionsButton.Name = "MeasureOptionsButton"
        Me.MeasureOptionsButton.Size = New System.Drawing.Size(44, 36)
        Me.MeasureOptionsButton.Text = "Measure Options"
        '
        'AddCalibrationToolStripMenuItem
        '
        Me.AddCalibrationToolStripMenuItem.Name = "AddCalibrationToolStripMenuItem"
        Me.AddCalibrationToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.AddCalibrationToolStripMenuItem.Text = "Add New Calibration"
        '
        'LinearMeasureToolStripMenuItem
        '
        Me.LinearMeasureToolStripMenuItem.Name = "LinearMeasureToolStripMenuItem"
        Me.LinearMeasureToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.LinearMeasureToolStripMenuItem.Text = "Linear Measure"
        '
        'IndicateButton
        '
        Me.IndicateButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IndicateButton.Image = CType(resources.GetObject("IndicateButton.Image"), System.Drawing.Image)
        Me.IndicateButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.IndicateButton.ImageTransparentColor = System.Drawing.Color.WhiteSmoke
        Me.IndicateButton.Name = "IndicateButton"
        Me.IndicateButton.Size = New System.Drawing.Size(26, 36)
        Me.IndicateButton.Text = "Indicate Object"
        '
        'MeasurementColour
        '
        Me.MeasurementColour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MeasurementColour.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlackToolStripMenuItem, Me.WhiteToolStripMenuItem, Me.RedToolStripMenuItem, Me.BlueToolStripMenuItem, Me.GreenToolStripMenuItem, Me.YellowToolStripMenuItem, Me.MagentaToolStripMenuItem, Me.CyanToolStripMenuItem})
        Me.MeasurementColour.Image = CType(resources.GetObject("MeasurementColour.Image"), System.Drawing.Image)
        Me.MeasurementColour.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.MeasurementColour.ImageTransparentColor = System.Drawing.Color.White
        Me.MeasurementColour.Name = "MeasurementColour"
        Me.MeasurementColour.Size = New System.Drawing.Size(48, 36)
        Me.MeasurementColour.Text = "Measurement Line Colour"
        '
        'BlackToolStripMenuItem
        '
        Me.BlackToolStripMenuItem.Image = CType(resources.GetObject("BlackToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BlackToolStripMenuItem.Name = "BlackToolStripMenuItem"
        Me.BlackToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.BlackToolStripMenuItem.Text = "Black"
        '
        'WhiteToolStripMenuItem
        '
        Me.WhiteToolStripMenuItem.Image = CType(resources.GetObject("WhiteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WhiteToolStripMenuItem.Name = "WhiteToolStripMenuItem"
        Me.WhiteToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.WhiteToolStripMenuItem.Text = "White"
        '
        'RedToolStripMenuItem
        '
        Me.RedToolStripMenuItem.Image = CType(resources.GetObject("RedToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.RedToolStripMenuItem.Text = "Red"
        '
        'BlueToolStripMenuItem
        '
        Me.BlueToolStripMenuItem.Image = CType(resources.GetObject("BlueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.BlueToolStripMenuItem.Text = "Blue"
        '
        'GreenToolStripMenuItem
        '
        Me.GreenToolStripMenuItem.Image = CType(resources.GetObject("GreenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GreenToolStripMenuItem.Name = "GreenToolStripMenuItem"
        Me.GreenToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.GreenToolStripMenuItem.Text = "Green"
        '
        'YellowToolStripMenuItem
        '
        Me.YellowToolStripMenuItem.Image = CType(resources.GetObject("YellowToolStripMenuItem.Image"), System.Drawing.Image)
        Me.YellowToolStripMenuItem.Name = "YellowToolStripMenuItem"
        Me.YellowToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.YellowToolStripMenuItem.Text = "Yellow"
        '
        'MagentaToolStripMenuItem
        '
        Me.MagentaToolStripMenuItem.Image = CType(resources.GetObject("MagentaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MagentaToolStripMenuItem.Name = "MagentaToolStripMenuItem"
        Me.MagentaToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.MagentaToolStripMenuItem.Text = "Magenta"
        '
        'CyanToolStripMenuItem
        '
        Me.CyanToolStripMenuItem.Image = CType(resources.GetObject("CyanToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CyanToolStripMenuItem.Name = "CyanToolStripMenuItem"
        Me.CyanToolStripMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.CyanToolStripMenuItem.Text = "Cyan"
        '
        'tsbtnGrid
        '
        Me.tsbtnGrid.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnGrid.Image = CType(resources.GetObject("tsbtnGrid.Image"), System.Drawing.Image)
        Me.tsbtnGrid.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnGrid.Name = "tsbtnGrid"
        Me.tsbtnGrid.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnGrid.Text = "Add grid to preview"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(101, 36)
        Me.ToolStripLabel1.Text = "Active Calibration"
        '
        'SelectCalibration
        '
        Me.SelectCalibration.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelectCalibration.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectCalibration.Name = "SelectCalibration"
        Me.SelectCalibration.Size = New System.Drawing.Size(200, 39)
        Me.SelectCalibration.ToolTipText = "Active Calibration"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'tscboFormats
        '
        Me.tscboFormats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscboFormats.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tscboFormats.Name = "tscboFormats"
        Me.tscboFormats.Size = New System.Drawing.Size(120, 39)
        Me.tscboFormats.Visible = False
        '
        'tsbtnSettings
        '
        Me.tsbtnSettings.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnSettings.Image = CType(resources.GetObject("tsbtnSettings.Image"), System.Drawing.Image)
        Me.tsbtnSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnSettings.Name = "tsbtnSettings"
        Me.tsbtnSettings.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnSettings.Text = "ToolStripButton1"
        Me.tsbtnSettings.ToolTipText = "Settings"
        Me.tsbtnSettings.Visible = False
        '
        'tsbtnCaptureImage
        '
        Me.tsbtnCaptureImage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCaptureImage.Image = CType(resources.GetObject("tsbtnCaptureImage.Image"), System.Drawing.Image)
        Me.tsbtnCaptureImage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnCaptureImage.Name = "tsbtnCaptureImage"
        Me.tsbtnCaptureImage.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnCaptureImage.Text = "ToolStripButton1"
        Me.tsbtnCaptureImage.ToolTipText = "Capture image"
        Me.tsbtnCaptureImage.Visible = False
        '
        'tsbtnCaptureImages
        '
        Me.tsbtnCaptureImages.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCaptureImages.Image = CType(resources.GetObject("tsbtnCaptureImages.Image"), System.Drawing.Image)
        Me.tsbtnCaptureImages.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnCaptureImages.Name = "tsbtnCaptureImages"
        Me.tsbtnCaptureImages.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnCaptureImages.Text = "ToolStripButton1"
        Me.tsbtnCaptureImages.ToolTipText = "Start capture images"
        Me.tsbtnCaptureImages.Visible = False
        '
        'tsbtnCaptureVideo
        '
        Me.tsbtnCaptureVideo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnCaptureVideo.Image = CType(resources.GetObject("tsbtnCaptureVideo.Image"), System.Drawing.Image)
        Me.tsbtnCaptureVideo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnCaptureVideo.Name = "tsbtnCaptureVideo"
        Me.tsbtnCaptureVideo.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnCaptureVideo.Text = "ToolStripButton1"
        Me.tsbtnCaptureVideo.Visible = False
        '
        'tsbtnStop
        '
        Me.tsbtnStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnStop.Enabled = False
        Me.tsbtnStop.Image = CType(resources.GetObject("tsbtnStop.Image"), System.Drawing.Image)
        Me.tsbtnStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnStop.Name = "tsbtnStop"
        Me.tsbtnStop.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnStop.Text = "ToolStripButton1"
        Me.tsbtnStop.ToolTipText = "Stop capture images"
        Me.tsbtnStop.Visible = False
        '
        'tsbtnFullScreen
        '
        Me.tsbtnFullScreen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnFullScreen.Image = My.Resources.Resources.fullscreen
        Me.tsbtnFullScreen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnFullScreen.Name = "tsbtnFullScreen"
        Me.tsbtnFullScreen.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnFullScreen.Text = "Full Screen mode"
        Me.tsbtnFullScreen.Visible = False
        '
        'tsbtnRotateLive
        '
        Me.tsbtnRotateLive.CheckOnClick = True
        Me.tsbtnRotateLive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnRotateLive.Image = My.Resources.Resources.refresh
        Me.tsbtnRotateLive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnRotateLive.Name = "tsbtnRotateLive"
        Me.tsbtnRotateLive.Size = New System.Drawing.Size(36, 36)
        Me.tsbtnRotateLive.Text = "ToolStripButton1"
        Me.tsbtnRotateLive.ToolTipText = "Flip/Rotate Live Image"
        Me.tsbtnRotateLive.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1208, 756)
        Me.Controls.Add(Me.pnlContent)
        Me.Controls.Add(Me.pnlDati)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "[Main]"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlDati.ResumeLayout(False)
        Me.pnlDati.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContent.ResumeLayout(False)
        CType(Me.ltmmCapture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
