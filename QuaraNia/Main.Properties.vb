' Adds to the Main form a capture control field and a private EmptyText property whose setter
' keeps CalibrationHelper's copy in step.
Imports AxLTMMLib
Imports System.Drawing.Printing
Imports System.Drawing.Imaging


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private WithEvents ltmmCapture As AxLTMMLib.AxltmmCaptureCtrl

#Region "Properties"

    Private Property EmptyText() As String
        Get
            Return _emptyText
        End Get
        Set(ByVal value As String)
            _emptyText = value
            ' Assigning _emptyText directly would skip this update and leave CalibrationHelper
            ' holding the old text.
            CalibrationHelper.EmptyText = _emptyText
        End Set
    End Property

#End Region

End Class
