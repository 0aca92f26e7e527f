' The stand-in capture control's lists (see AxltmmCaptureCtrl.vb): devices, frame sizes,
' compressors and processors, through LTMMLib's interfaces.
Imports LTMMLib

Namespace AxLTMMLib

    ' A list of named entries with a selection, -1 for none.
    Public MustInherit Class CaptureList(Of T)
        Protected ReadOnly Entries As New List(Of T)
        Protected ReadOnly Names As New List(Of String)
        Private _selection As Integer = -1

        Public ReadOnly Property Count As Integer
            Get
                Return Entries.Count
            End Get
        End Property

        Public Property Selection As Integer
            Get
                Return _selection
            End Get
            Set(ByVal value As Integer)
                If value < -1 OrElse value >= Entries.Count Then Throw New ArgumentOutOfRangeException("Selection")
                _selection = value
            End Set
        End Property

        Public Function Item(ByVal index As Integer) As T
            Return Entries(index)
        End Function

        Public Function Find(ByVal name As String) As Integer
            Return Names.FindIndex(Function(n) String.Equals(n, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Protected Sub AddEntry(ByVal name As String, ByVal entry As T, ByVal index As Integer)
            index = Math.Max(0, Math.Min(index, Entries.Count))
            Entries.Insert(index, entry)
            Names.Insert(index, name)
        End Sub
    End Class

    Public Class NamedEntry
        Implements ltmmDevice, ltmmCompressor

        Public Sub New(ByVal name As String)
            FriendlyName = name
        End Sub

        Public ReadOnly Property FriendlyName As String Implements ltmmDevice.FriendlyName, ltmmCompressor.FriendlyName
    End Class

    Public Class Devices
        Inherits CaptureList(Of ltmmDevice)
        Implements IltmmDevices

        Public Sub New(ByVal ParamArray names() As String)
            For Each name As String In names
                AddEntry(name, New NamedEntry(name), Count)
            Next
        End Sub

        Private Function ItemOf(ByVal index As Integer) As ltmmDevice Implements IltmmDevices.Item
            Return Item(index)
        End Function

        Private Function FindOf(ByVal name As String) As Integer Implements IltmmDevices.Find
            Return Find(name)
        End Function

        ''' <summary>
        ''' Refresh does nothing, so the list stays as the constructor made it; the LEAD collection
        ''' enumerates the installed devices again.
        ''' </summary>
        Private Sub RefreshOf() Implements IltmmDevices.Refresh
        End Sub

        Private ReadOnly Property CountOf As Integer Implements IltmmDevices.Count
            Get
                Return Count
            End Get
        End Property

        Private Property SelectionOf As Integer Implements IltmmDevices.Selection
            Get
                Return Selection
            End Get
            Set(ByVal value As Integer)
                Selection = value
            End Set
        End Property
    End Class

    Public Class Compressors
        Inherits CaptureList(Of ltmmCompressor)
        Implements IltmmCompressors

        Public Sub New(ByVal ParamArray names() As String)
            For Each name As String In names
                AddEntry(name, New NamedEntry(name), Count)
            Next
        End Sub

        Private Function ItemOf(ByVal index As Integer) As ltmmCompressor Implements IltmmCompressors.Item, IltmmCompressors1.Item
            Return Item(index)
        End Function

        Private Function FindOf(ByVal name As String) As Integer Implements IltmmCompressors.Find, IltmmCompressors1.Find
            Return Find(name)
        End Function

        Private Sub RefreshOf() Implements IltmmCompressors.Refresh, IltmmCompressors1.Refresh
        End Sub

        Private ReadOnly Property CountOf As Integer Implements IltmmCompressors.Count
            Get
                Return Count
            End Get
        End Property

        Private Property SelectionOf As Integer Implements IltmmCompressors.Selection
            Get
                Return Selection
            End Get
            Set(ByVal value As Integer)
                Selection = value
            End Set
        End Property
    End Class

    Public Class FrameSize
        Implements ltmmCaptureSize

        Public Sub New(ByVal size As Size)
            Width = size.Width
            Height = size.Height
        End Sub

        Public ReadOnly Property Width As Integer Implements ltmmCaptureSize.Width
        Public ReadOnly Property Height As Integer Implements ltmmCaptureSize.Height
    End Class

    Public Class CaptureSizes
        Inherits CaptureList(Of ltmmCaptureSize)
        Implements IltmmCaptureSizes

        Public Sub New(ByVal ParamArray sizes() As Size)
            For Each size As Size In sizes
                AddEntry(size.ToString(), New FrameSize(size), Count)
            Next
        End Sub

        Private Function ItemOf(ByVal index As Integer) As ltmmCaptureSize Implements IltmmCaptureSizes.Item
            Return Item(index)
        End Function

        Private Function FindOf(ByVal width As Integer, ByVal height As Integer) As Integer Implements IltmmCaptureSizes.Find
            Return Entries.FindIndex(Function(s) s.Width = width AndAlso s.Height = height)
        End Function

        Private ReadOnly Property CountOf As Integer Implements IltmmCaptureSizes.Count
            Get
                Return Count
            End Get
        End Property

        Private Property SelectionOf As Integer Implements IltmmCaptureSizes.Selection
            Get
                Return Selection
            End Get
            Set(ByVal value As Integer)
                Selection = value
            End Set
        End Property
    End Class

    ' Processors are found by their friendly name.
    Public Class Processors
        Inherits CaptureList(Of ltmmProcessor)
        Implements IltmmProcessors

        Public Sub Add(ByVal processor As ltmmProcessor, ByVal index As Integer) Implements IltmmProcessors.Add, IltmmProcessors1.Add
            ' Only the rotate filter can be added in this stub: any other processor throws
            ' InvalidCastException on this cast, while the LEAD collection takes any processor.
            AddEntry(CType(processor, LMVRotateLib.LMVRotate).FriendlyName, processor, index)
        End Sub

        Public Sub Remove(ByVal index As Integer) Implements IltmmProcessors.Remove, IltmmProcessors1.Remove
            Entries.RemoveAt(index)
            Names.RemoveAt(index)
        End Sub

        Public Sub RemoveAll() Implements IltmmProcessors.RemoveAll, IltmmProcessors1.RemoveAll
            Entries.Clear()
            Names.Clear()
        End Sub

        Private Function ItemOf(ByVal index As Integer) As ltmmProcessor Implements IltmmProcessors.Item, IltmmProcessors1.Item
            Return Item(index)
        End Function

        Private Function FindOf(ByVal name As String) As Integer Implements IltmmProcessors.Find, IltmmProcessors1.Find
            Return Find(name)
        End Function

        Private Sub RefreshOf() Implements IltmmProcessors.Refresh, IltmmProcessors1.Refresh
        End Sub

        Private Sub RegisterExternalProcessor(ByVal name As String, ByVal register As Boolean) Implements IltmmProcessors.RegisterExternalProcessor
        End Sub
    End Class

End Namespace
