''' <summary>
''' A dialog that edits grid settings: the constructor copies a GridInfo (or Nothing) into radio
''' buttons, number boxes, a colour combo and a checkbox, and the read-only GridInfo property builds
''' a new GridInfo from those controls. The private properties hold no fields of their own; each one
''' reads or writes a single control, so the controls are the only state. The colour arrays must be
''' filled and loaded into the combo before a colour is applied. The OK handler checks that the
''' relevant boxes hold whole numbers, because reading GridInfo afterwards parses them with
''' Integer.Parse.
''' </summary>
Public Class GridSetup

    Public Sub New(ByVal info As GridInfo)        

        Me.InitializeComponent()
        ' Order matters: the names must exist before AddRange copies them into the combo, and the
        ' combo must have items before GridColor sets its SelectedIndex further down.
        Me.CaricaColori()
        Me.ImpostaComboColore()
        ' Nothing means no grid, so the "none" option is checked and the other controls keep their
        ' designer values.
        If info Is Nothing Then
            Me.NoGrid = True
        Else
            If info.RectangularGrid Then
                Me.RectangularGrid = True
                Me.Rows = CType(info.Rows, Integer)
                Me.Cols = CType(info.Cols, Integer)
            End If
            If info.CircularGrid Then
                Me.CircularGrid = True
                Me.Circles = info.Circles
            End If
            ' The colour is found by its position among the eight entries in _colori, so it sets
            ' the combo selection rather than being stored directly.
            Me.GridColor = info.Color
            Me.SaveWithImage = info.SaveWithImage
        End If
    End Sub

    ''' <summary>
    ''' The three arrays are parallel: one combo index picks the name, the swatch brush and the
    ''' Color, e.g. index 2 gives the Red caption, Brushes.Red and Color.Red.
    ''' </summary>
    Dim _nomiColori(7) As String
    Dim _pennelli() As Brush = {Brushes.White, Brushes.Black, Brushes.Red, Brushes.Blue, Brushes.Green, Brushes.Yellow, Brushes.Magenta, Brushes.Cyan}
    Dim _colori() As Color = {Color.White, Color.Black, Color.Red, Color.Blue, Color.Green, Color.Yellow, Color.Magenta, Color.Cyan}
    Private Sub CaricaColori()
        _nomiColori(0) = Messages.GetMessage("White")
        _nomiColori(1) = Messages.GetMessage("Black")
        _nomiColori(2) = Messages.GetMessage("Red")
        _nomiColori(3) = Messages.GetMessage("Blue")
        _nomiColori(4) = Messages.GetMessage("Green")
        _nomiColori(5) = Messages.GetMessage("Yellow")
        _nomiColori(6) = Messages.GetMessage("Magenta")
        _nomiColori(7) = Messages.GetMessage("Cyan")
    End Sub

    Public ReadOnly Property GridInfo() As GridInfo
        Get
            ' Nothing here mirrors a Nothing passed to the constructor, so a caller can round-trip
            ' the setting.
            If Me.rbtNone.Checked Then Return Nothing
            Dim information As New GridInfo
            information.RectangularGrid = Me.RectangularGrid
            information.CircularGrid = Me.CircularGrid
            ' Row and column text is parsed only for a rectangular grid, so leftover text in those
            ' boxes is ignored when another option is chosen.
            If information.RectangularGrid Then
                information.Rows = Me.Rows
                information.Cols = Me.Cols
            End If
            If information.CircularGrid Then
                information.Circles = Me.Circles
            End If
            information.SaveWithImage = Me.SaveWithImage
            information.Color = Me.GridColor
            Return information
        End Get
    End Property

    Private Property NoGrid() As Boolean
        Get
            Return Me.rbtNone.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.rbtNone.Checked = Value
        End Set
    End Property
    Private Property RectangularGrid() As Boolean
        Get
            Return Me.rbtGrid.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.rbtGrid.Checked = Value
        End Set
    End Property
    Private Property CircularGrid() As Boolean
        Get
            Return Me.rbtCircularGrid.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.rbtCircularGrid.Checked = Value
        End Set
    End Property
    Private Property GridColor() As System.Drawing.Color
        Get
            ' The combo index maps straight into _colori, e.g. selected index 3 returns
            ' Color.Blue.
            Return Me._colori(Me.cboColore.SelectedIndex)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Array.IndexOf returns the matching position, e.g. Color.Green gives 4.
            Me.cboColore.SelectedIndex = Array.IndexOf(Me._colori, Value)
        End Set
    End Property
    Private Property Rows() As Integer
        Get
            ' Integer.Parse throws on text that is not a whole number, which is why btnOk_Click
            ' validates before accepting.
            Return Integer.Parse(Me.txtRows.Text)
        End Get
        Set(ByVal Value As Integer)
            Me.txtRows.Text = Value.ToString
        End Set
    End Property
    Private Property Cols() As Integer
        Get
            Return Integer.Parse(Me.txtCols.Text)
        End Get
        Set(ByVal Value As Integer)
            Me.txtCols.Text = Value.ToString
        End Set
    End Property
    Private Property Circles() As Integer
        Get
            Return Integer.Parse(Me.txtCircles.Text)
        End Get
        Set(ByVal Value As Integer)
            Me.txtCircles.Text = Value.ToString
        End Set
    End Property
    Private Property SaveWithImage() As Boolean
        Get
            Return Me.chkSaveWithImage.Checked
        End Get
        Set(ByVal Value As Boolean)
            Me.chkSaveWithImage.Checked = Value
        End Set
    End Property

    Private Sub ImpostaComboColore()
        ' OwnerDrawVariable makes the combo raise MeasureItem and DrawItem for each item, handled
        ' below.
        Me.cboColore.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboColore.Items.AddRange(Me._nomiColori)
        Me.cboColore.SelectedIndex = 0
    End Sub

    Private Sub cboColore_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboColore.DrawItem
        ' An index of -1 arrives when there is no item to paint.
        If e.Index < 0 Then Exit Sub
        e.DrawBackground()
        ' The 13-pixel outline at offset 1 frames the 12-pixel swatch filled at offset 2; the text
        ' then starts at X+16 to clear it.
        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(e.Bounds.X + 1, e.Bounds.Y + 1, 13, 13))
        e.Graphics.FillRectangle(Me._pennelli(e.Index), New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, 12, 12))
        e.Graphics.DrawString(Me.cboColore.Items(e.Index).ToString, Me.cboColore.Font, Brushes.Black, New RectangleF(e.Bounds.X + 16, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
        e.DrawFocusRectangle()
    End Sub

    Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtNone.CheckedChanged, rbtGrid.CheckedChanged, rbtCircularGrid.CheckedChanged
        ' One handler serves all three radio buttons, so each panel is enabled only while its grid
        ' type is chosen and colour and saving are disabled for no grid.
        Me.pnlGrid.Enabled = Me.rbtGrid.Checked
        Me.pnlCircularGrid.Enabled = Me.rbtCircularGrid.Checked
        Me.pnlColore.Enabled = Not Me.rbtNone.Checked
        Me.chkSaveWithImage.Enabled = Not Me.rbtNone.Checked
    End Sub

    Private Sub cboColore_MeasureItem(ByVal sender As Object, ByVal e As System.Windows.Forms.MeasureItemEventArgs) Handles cboColore.MeasureItem
        ' A fixed 15-pixel height fits the 13-pixel swatch drawn one pixel down.
        e.ItemHeight = 15
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Rows, Cols and Circles parse these boxes as whole numbers.
        If Me.rbtGrid.Checked Then
            ' TryParse is used only as a check; on bad input the handler exits without a
            ' DialogResult, so the dialog stays open with no message.
            If Not Integer.TryParse(Me.txtRows.Text, 0) Then Exit Sub
            If Not Integer.TryParse(Me.txtCols.Text, 0) Then Exit Sub
        End If
        If Me.rbtCircularGrid.Checked Then
            If Not Integer.TryParse(Me.txtCircles.Text, 0) Then Exit Sub
        End If
        ' Setting DialogResult closes a dialog shown modally and reports OK to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub GridSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Captions are translated at Load, after the constructor has already filled the combo's
        ' colour names through GetMessage.
        Me.TraduciForm()
    End Sub

    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("GridSetup")
        Me.GroupBox1.Text = Messages.GetTraduzione("GridType")
        Me.rbtNone.Text = Messages.GetTraduzione("NoGrid")
        Me.rbtGrid.Text = Messages.GetTraduzione("RectangularGrid")
        Me.rbtCircularGrid.Text = Messages.GetTraduzione("CircularGrid")
        Me.Label1.Text = Messages.GetTraduzione("Rows")
        Me.Label2.Text = Messages.GetTraduzione("Columns")
        Me.Label3.Text = Messages.GetTraduzione("Circles")
        Me.Label4.Text = Messages.GetTraduzione("Colour")
        Me.chkSaveWithImage.Text = Messages.GetTraduzione("SaveGridWithImage")
        Me.btnOk.Text = Messages.GetTraduzione("GridSetupOk")
        Me.btnCancel.Text = Messages.GetTraduzione("GridSetupCancel")
    End Sub

End Class
