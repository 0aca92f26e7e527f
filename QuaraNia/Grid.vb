''' <summary>
''' Draws a rectangular or circular grid on a form laid over a control, and can draw the same grid
''' into a bitmap. The form hides its own background by using that background color as its
''' TransparencyKey. The constructor hooks Move and Resize on the control and on its form to
''' DimensionaPosizionaGrid, which keeps the overlay the size of the control's client area and
''' places it at the control's screen position. Shown does the same once at start. Closing unhooks
''' the handlers and disposes the pen. GridInfo holds the grid settings read by both kinds of
''' drawing.
''' </summary>
Public Class Grid

    Private _control As Control = Nothing
    Private _gridInfo As GridInfo = Nothing
    Private _pen As Pen = Nothing

    Public Sub New(ByVal control As Control, ByVal gridInfo As GridInfo)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _control = control
        _gridInfo = gridInfo
        _pen = New Pen(_gridInfo.Color)

        ' The key color must differ from the pen color, or the lines would turn transparent too,
        ' so red grids use blue as the key and all other colors use red.
        If _gridInfo.Color = Color.Red Then
            Me.BackColor = Color.Blue
            Me.TransparencyKey = Color.Blue
        Else
            Me.BackColor = Color.Red
            Me.TransparencyKey = Color.Red
        End If

        ' Both the control and its form are watched, because moving either shifts the screen
        ' position. All four handlers are removed on closing, and the pen is let go.
        AddHandler _control.FindForm.Move, AddressOf DimensionaPosizionaGrid
        AddHandler _control.FindForm.Resize, AddressOf DimensionaPosizionaGrid
        AddHandler _control.Move, AddressOf DimensionaPosizionaGrid
        AddHandler _control.Resize, AddressOf DimensionaPosizionaGrid
    End Sub

    Public ReadOnly Property GridInfo() As GridInfo
        Get
            Return _gridInfo
        End Get
    End Property

    Private Sub DisegnaRiga(ByVal g As Graphics, ByVal row As Integer, ByVal rectangle As Rectangle)
        ' Line i sits at i*Height/Rows, so Height 480 with 4 rows gives lines at 120, 240 and 360.
        g.DrawLine(_pen, 0, row * rectangle.Height / GridInfo.Rows, rectangle.Width, row * rectangle.Height / GridInfo.Rows)
    End Sub

    Private Sub DisegnaColonna(ByVal g As Graphics, ByVal col As Integer, ByVal rectangle As Rectangle)
        ' Columns are spaced the same way across the width, so Width 640 with 4 columns puts lines
        ' at 160, 320 and 480.
        g.DrawLine(_pen, col * rectangle.Width / _gridInfo.Cols, 0, col * rectangle.Width / GridInfo.Cols, rectangle.Height)
    End Sub

    Private Sub DisegnaGrid(ByVal g As Graphics, ByVal rectangle As Rectangle)
        ' Starting at 1 and stopping at Rows-1 and Cols-1 leaves out the outer edges. A count of 1
        ' draws no line in that direction.
        For i As Integer = 1 To GridInfo.Rows - 1
            DisegnaRiga(g, i, rectangle)
        Next
        For i As Integer = 1 To GridInfo.Cols - 1
            DisegnaColonna(g, i, rectangle)
        Next
    End Sub


    Private Function Min(ByVal value1 As Single, ByVal value2 As Single) As Single
        If value1 < value2 Then
            Return value1
        Else
            Return value2
        End If
    End Function

    Private Function Max(ByVal value1 As Single, ByVal value2 As Single) As Single
        If value1 > value2 Then
            Return value1
        Else
            Return value2
        End If
    End Function

    Private Function GetQuadrato(ByVal rectangle As Rectangle) As Rectangle
        ' Returns a square whose side is the longer side of the input, centred on it. For 320x240
        ' at (160,120) the side is 320, X stays 160 and Y becomes 120+(240-320)/2 = 80, so the
        ' ellipse drawn in it is a circle.
        Return New Rectangle(rectangle.X + (rectangle.Width - Max(rectangle.Width, rectangle.Height)) / 2, rectangle.Y + (rectangle.Height - Max(rectangle.Width, rectangle.Height)) / 2, Max(rectangle.Width, rectangle.Height), Max(rectangle.Width, rectangle.Height))
    End Function

    Private Function GetRettangolo(ByVal rectangle As Rectangle, ByVal circle As Integer) As Rectangle
        ' Scales the size by circle/Circles and centres the result using only Width and Height.
        ' With 640x480, 4 circles and circle 2, this gives 320x240 at (160,120), which GetQuadrato
        ' turns into a 320 circle centred at (320,240).
        Return New Rectangle((rectangle.Width - rectangle.Width / GridInfo.Circles * circle) / 2, (rectangle.Height - rectangle.Height / GridInfo.Circles * circle) / 2, rectangle.Width / GridInfo.Circles * circle, rectangle.Height / GridInfo.Circles * circle)
    End Function

    Private Sub DisegnaCerchio(ByVal g As Graphics, ByVal circle As Integer, ByVal rectangle As Rectangle)
        g.DrawEllipse(_pen, GetQuadrato(GetRettangolo(rectangle, circle)))
    End Sub

    Private Sub DisegnaGridCircolare(ByVal g As Graphics, ByVal rectangle As Rectangle)
        ' The last circle spans the longer side. At 640x480 it is 640 wide, so its top and bottom
        ' fall outside the area.
        For i As Integer = 1 To GridInfo.Circles
            DisegnaCerchio(g, i, rectangle)
        Next
    End Sub

    Private Sub DimensionaGrid()
        'Ridimensiona il form e quindi il grid alla dimensione del cont rollo
        Me.Size = _control.ClientSize
        'Ridisegna il grid
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' The control's Location is relative to its parent, so the parent converts it to screen
    ''' coordinates. This needs the control to have a parent.
    ''' </summary>
    Private Sub PosizionaGrid()
        'Posiziona il form/grid su quello del controllo
        Me.Location = _control.Parent.PointToScreen(_control.Location)
    End Sub

    Private Sub DimensionaPosizionaGrid(ByVal sender As Object, ByVal e As EventArgs)
        DimensionaGrid()
        PosizionaGrid()
    End Sub


    Private Sub Grid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each RemoveHandler has to match its AddHandler, so FindForm must still return the form
        ' the constructor hooked, or that form keeps calling this overlay.
        RemoveHandler _control.FindForm.Move, AddressOf DimensionaPosizionaGrid
        RemoveHandler _control.FindForm.Resize, AddressOf DimensionaPosizionaGrid
        RemoveHandler _control.Move, AddressOf DimensionaPosizionaGrid
        RemoveHandler _control.Resize, AddressOf DimensionaPosizionaGrid
        _pen.Dispose()
    End Sub

    Private Sub Grid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The choice rests only on Circles being zero; CircularGrid is not read here.
        If _gridInfo.Circles = 0 Then
            DisegnaGrid(e.Graphics, Me.ClientRectangle)
        Else
            DisegnaGridCircolare(e.Graphics, Me.ClientRectangle)
        End If
    End Sub

    Private Sub Grid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' No Move or Resize has fired since Show, so the overlay is placed and sized here the
        ' first time.
        PosizionaGrid()
        DimensionaGrid()
    End Sub

    Public Sub DrawGridOnImage(ByVal bitMap As System.Drawing.Bitmap)
        Using g As Graphics = Graphics.FromImage(bitMap)
            If GridInfo.Circles = 0 Then
                ' The rectangle is the bitmap's pixel bounds, so the lines are spaced for the
                ' image's resolution, not the overlay's size. The same pen is used.
                DisegnaGrid(g, New Rectangle(bitMap.GetBounds(GraphicsUnit.Pixel).X, bitMap.GetBounds(GraphicsUnit.Pixel).Y, bitMap.GetBounds(GraphicsUnit.Pixel).Width, bitMap.GetBounds(GraphicsUnit.Pixel).Height))
            Else
                DisegnaGridCircolare(g, New Rectangle(bitMap.GetBounds(GraphicsUnit.Pixel).X, bitMap.GetBounds(GraphicsUnit.Pixel).Y, bitMap.GetBounds(GraphicsUnit.Pixel).Width, bitMap.GetBounds(GraphicsUnit.Pixel).Height))
            End If
        End Using
    End Sub

End Class

Public Class GridInfo

    Private _rows As Single = 0
    Private _cols As Single = 0
    Private _circles As Integer = 0
    Private _circularGrid As Boolean = False
    Private _saveWithImage As Boolean = False
    Private _color As System.Drawing.Color = System.Drawing.Color.White

    Public Property Rows() As Single
        Get
            Return _rows
        End Get
        Set(ByVal value As Single)
            _rows = value
        End Set
    End Property

    Public Property Cols() As Single
        Get
            Return _cols
        End Get
        Set(ByVal value As Single)
            _cols = value
        End Set
    End Property

    Public Property Circles() As Integer
        Get
            Return _circles
        End Get
        Set(ByVal value As Integer)
            _circles = value
        End Set
    End Property

    Public Property CircularGrid() As Boolean
        Get
            Return _circularGrid
        End Get
        Set(ByVal value As Boolean)
            _circularGrid = value
        End Set
    End Property

    ''' <summary>
    ''' This reads and writes the same field as CircularGrid, inverted, so setting either one also
    ''' changes the other.
    ''' </summary>
    Public Property RectangularGrid() As Boolean
        Get
            Return Not _circularGrid
        End Get
        Set(ByVal value As Boolean)
            _circularGrid = Not value
        End Set
    End Property

    Public Property SaveWithImage() As Boolean
        Get
            Return _saveWithImage
        End Get
        Set(ByVal value As Boolean)
            _saveWithImage = value
        End Set
    End Property

    Public Property Color() As System.Drawing.Color
        Get
            Return _color
        End Get
        Set(ByVal value As System.Drawing.Color)
            _color = value
        End Set
    End Property

End Class
