''' <summary>
''' What the forms share about calibrations. Main keeps EmptyText in step with its translation.
''' </summary>
Public Class CalibrationHelper

    ''' <summary>
    ''' The translated name of an empty calibration slot.
    ''' </summary>
    Public Shared EmptyText As String

    ''' <summary>
    ''' An empty slot's name holds "[", as the translated empty text does.
    ''' </summary>
    Public Shared Function CalibrationIsEmpty(ByVal index As Integer, ByVal name As String) As Boolean
        Return name.Contains("[")
    End Function

End Class
