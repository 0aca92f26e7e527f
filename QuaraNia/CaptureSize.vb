''' <summary>
''' Holds a capture width and height as a plain mutable pair. The constructor sets both through the
''' property setters, and ToString renders them as width, " x ", height, so 640 and 480 give "640 x
''' 480".
''' </summary>
Public Class CaptureSize
    Private _width As Integer = 0
    Private _height As Integer = 0

    Public Sub New(width As Integer, height As Integer)
        Me.Width = width
        Me.Height = height
    End Sub

    Public Property Width() As Integer
        Get
            Return Me._width
        End Get
        Set(ByVal value As Integer)
            Me._width = value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return Me._height
        End Get
        Set(ByVal value As Integer)
            Me._height = value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return String.Format("{0} x {1}", Me.Width, Me.Height)
    End Function
End Class
