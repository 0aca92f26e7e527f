' Declares the shared state of the main Windows Forms window: constant limits and a file name,
' flags for drawing and measuring modes, string arrays for calibrations, drawing pen and brush,
' helper objects, and the toolbar, menu, status-bar and timer controls. The fields are only
' declared here, so each starts at its type's default. The Dispose override releases the component
' container and then always hands off to the base form's Dispose.
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds only a file name with no directory part.
    ''' </summary>
    Private Const LOGO_STAMPA As String = "galtalin italy.jpg"

    Dim LogoPath As String

    ' MAX_NUMBER_OF_MISURES is 100 because we decited to use winzip as zip utility
    ' otherwise the possible value is 150
    Private Const MAX_NUMBER_OF_MISURES As Integer = 100
    ''' <summary>
    ''' Fixed upper limit next to the measure limit above; nothing in the shown code sizes an array
    ''' from it.
    ''' </summary>
    Private Const MAX_NUMBER_OF_CALIBRATIONS As Integer = 20

    ''' <summary>
    ''' In VB.NET both names in this Dim get the String type, and both stay Nothing until assigned.
    ''' </summary>
    Dim lengthText, indicationText As String
    ''' <summary>
    ''' Date is a value type, so until assigned this holds Date.MinValue rather than Nothing.
    ''' </summary>
    Dim dateText As Date
    Dim msgNoData As String

    ''' <summary>
    ''' Boolean fields such as this one start as False, so every mode flag below begins switched
    ''' off.
    ''' </summary>
    Dim TraceableEvent As Boolean

    ' Matrice delle coordinate
    Private Objects(,) As System.Drawing.Point
    ' Num. delle misurazioni
    Private MeasureNumber As Integer

    ' Serve per disegnare
    Private IsDrawing As Boolean
    Private MeasureLineOn As Boolean
    Private MeasureAreaOn As Boolean
    ''' <summary>
    ''' Both IndicateOn and PointOn are Boolean because the As clause covers each name in the list.
    ''' </summary>
    Private IndicateOn, PointOn As Boolean

    ' For when the measurement is loaded from outside
    Private LoadingOn As Boolean

    ' In order to put a selection on the calibration list (when loaded from the .ini)
    Dim CalibSelected As Boolean

    ' The mode in which the calibration is being changed
    Private InCalibrationMode As Integer

    ' matrice delle calibrazioni
    Private calibration(,) As String

    ' Matrice in cui viene salvata la calibrazione da modificare
    Private savedCal(,) As String

    ' The pen (colour) that is used to draw on picture
    Private PenObjects As System.Drawing.Pen

    ' The pen (writing) that is used to write on picture
    Private numberColour As System.Drawing.Brush


    ' Current colour of the drawings
    Private colour As Integer

    ''' <summary>
    ''' Backing field with no property in the shown code; it starts as False.
    ''' </summary>
    Private _enableRotateFilter As Boolean

    ''' <summary>
    ''' Stays Nothing until assigned, so code reading it must allow for Nothing as well as text.
    ''' </summary>
    Private _emptyText As String
    ''' <summary>
    ''' Starts at zero until set.
    ''' </summary>
    Private _lastLine As Integer

    ''' <summary>
    ''' Reference field that stays Nothing until an instance is assigned to it.
    ''' </summary>
    Private _captureImages As CaptureImages
    Private _captureVideo As Boolean

    ''' <summary>
    ''' Holds a reference to another form and stays Nothing until one is created and stored here.
    ''' </summary>
    Private _gridForm As Grid
    ''' <summary>
    ''' Container for designer components; Dispose below releases everything in it together.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and assigning a new
    ''' object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenRep As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveReport As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintRe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnShowLiveVideo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImportImageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportImageButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeasureOptionsButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents AddCalibrationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinearMeasureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndicateButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MeasurementColour As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WhiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YellowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MagentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CyanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SelectCalibration As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbtnSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCaptureImage As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnCaptureImages As System.Windows.Forms.ToolStripButton
    Friend WithEvents tscboFormats As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents tsbtnStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmniShowLiveVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtnCaptureVideo As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tmrStopVideo As System.Windows.Forms.Timer
    Friend WithEvents tsbtnGrid As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbtnRotate As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsmniRotate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSelectSourceAndCapture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslblDevice As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbtnFullScreen As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsslblIniFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsbtnRotateLive As System.Windows.Forms.ToolStripButton
    Friend WithEvents RenameCalibrationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The debugger steps over this method instead of stopping inside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True), and
            ' only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
