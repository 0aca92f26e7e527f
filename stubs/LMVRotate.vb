' Stand-in for LEAD's video rotate filter (LMVRotateLib), which this machine does not have. The
' stand-in capture control offers it among its video processors; once selected, it turns every
' frame as set.
Namespace LMVRotateLib

    Public Interface ILMVRotate
        ' Clockwise: 0, 90, 180 or 270.
        Property Angle As Integer
        Property FlipHorizontal As Boolean
        Property FlipVertical As Boolean
    End Interface

    Public Class LMVRotate
        Implements ILMVRotate, LTMMLib.ltmmProcessor

        Public ReadOnly Property FriendlyName As String = "Video Rotate Filter"
        Public Property Angle As Integer Implements ILMVRotate.Angle
        Public Property FlipHorizontal As Boolean Implements ILMVRotate.FlipHorizontal
        Public Property FlipVertical As Boolean Implements ILMVRotate.FlipVertical

        ' The turn the control applies to its frames.
        Public ReadOnly Property RotateFlipType As RotateFlipType
            Get
                Dim turn As RotateFlipType = CType(Angle \ 90 Mod 4, RotateFlipType)
                If FlipHorizontal Then turn = turn Or RotateFlipType.RotateNoneFlipX
                If FlipVertical Then turn = turn Xor RotateFlipType.Rotate180FlipX
                Return turn
            End Get
        End Property

        Public Function HasDialog(ByVal dialog As Integer) As Boolean Implements LTMMLib.IltmmProcessor1.HasDialog
            Return False
        End Function

        Public Sub ShowDialog(ByVal dialog As Integer, ByVal hWnd As Integer) Implements LTMMLib.IltmmProcessor1.ShowDialog
        End Sub

    End Class

End Namespace
