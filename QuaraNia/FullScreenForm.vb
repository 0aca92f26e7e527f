''' <summary>
''' One shared instance is shown and hidden again, never closed. The preview control is moved into
''' it and later moved back.
''' </summary>
Public Class FullScreenForm

    Private Shared _oldContent As Control = Nothing
    Private Shared _capture As AxLTMMLib.AxltmmCaptureCtrl = Nothing
    Private Shared _form As New FullScreenForm()
    Private Shared _gridForm As Grid = Nothing

    Public Sub New()
        InitializeComponent()
        AddHandler Me.Click, AddressOf FullScreenForm_Click
        AddHandler Me.KeyDown, AddressOf FullScreenForm_KeyDown
    End Sub

    Public Shared Sub Mostra(ByVal capture As AxLTMMLib.AxltmmCaptureCtrl, ByVal gridInfo As GridInfo)

        'Salva il form chiamante e il controllo di anteprima
        _capture = capture
        ' Clicking the preview also leaves full screen. Nascondi removes this handler, so repeated
        ' calls do not stack it.
        AddHandler _capture.ClickEvent, AddressOf FullScreenForm_Click
        ' Saved before adding the control here, because adding it moves it out of its old parent.
        _oldContent = _capture.Parent
        _form.Controls.Add(_capture)
        ' Ridimensiona measures the form, so it takes the bounds of its screen first: Mono gives a
        ' maximized form its size later, or never without a window manager.
        _form.Visible = True
        _form.Bounds = Screen.FromControl(_form).Bounds

        Ridimensiona(GetImageSize())

        If gridInfo IsNot Nothing Then
            _gridForm = New Grid(_capture, gridInfo)
            _gridForm.Show(_form)
            ' Showing the grid takes focus. Giving it back lets KeyPreview catch Escape.
            _form.Focus()
        End If
    End Sub

    Private Shared Sub Nascondi()
        RemoveHandler _capture.ClickEvent, AddressOf FullScreenForm_Click
        ' The grid is closed while the preview is still here: closing, it lets go of the form the
        ' preview is on.
        If _gridForm IsNot Nothing Then
            _gridForm.Close()
        End If
        _oldContent.Controls.Add(_capture)
        ' The original parent must sit on a Main form, or the cast fails.
        CType(_oldContent.FindForm(), Main).RidimensionaAnteprima()
        _form.Visible = False
    End Sub

    Private Shared Sub FullScreenForm_Click(ByVal sender As Object, ByVal e As EventArgs)
        Nascondi()
    End Sub


    Private Shared Sub FullScreenForm_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Nascondi()
        End If
    End Sub

    Private Shared Function GetImageSize() As Size
        Return New Size(_capture.VideoCaptureSizes.Item(_capture.VideoCaptureSizes.Selection).Width, _capture.VideoCaptureSizes.Item(_capture.VideoCaptureSizes.Selection).Height)
    End Function

    Private Shared Sub Ridimensiona(ByVal imageSize As Size)
        ' Keeps the image aspect ratio and centres it: 1600x1200 on 1920x1080 gives 1440x1080 at
        ' left 240.
        If imageSize.Width / imageSize.Height > _form.Size.Width / _form.Size.Height Then
            _capture.Width = _form.Size.Width
            _capture.Height = imageSize.Height * _form.Size.Width / imageSize.Width
        Else
            _capture.Height = _form.Size.Height
            _capture.Width = imageSize.Width * _form.Size.Height / imageSize.Height
        End If
        _capture.Left = (_form.Size.Width - _capture.Width) \ 2
        _capture.Top = (_form.Size.Height - _capture.Height) \ 2
    End Sub


End Class
