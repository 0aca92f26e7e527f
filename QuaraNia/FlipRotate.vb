''' <summary>
''' Lets the user pick a flip or a rotation and returns the choice as a RotateFlipType through
''' Action. On load, the captions of the form, its group box, radio buttons and buttons are looked
''' up by key through Messages.GetTraduzione. The pnlGradi panel is enabled only while rbtRotate is
''' checked.
''' </summary>
Public Class FlipRotate

    Public ReadOnly Property Action() As System.Drawing.RotateFlipType
        Get
            If rbtFlipH.Checked Then
                Return RotateFlipType.RotateNoneFlipX
            End If
            If rbtFlipV.Checked Then
                Return RotateFlipType.RotateNoneFlipY
            End If
            If rbt90.Checked Then
                Return RotateFlipType.Rotate90FlipNone
            End If
            If rbt180.Checked Then
                Return RotateFlipType.Rotate180FlipNone
            End If
            ' Reached when none of the four buttons tested above is checked, so 270 degrees is
            ' also the result when rbtRotate is checked with neither rbt90 nor rbt180.
            Return RotateFlipType.Rotate270FlipNone
        End Get
    End Property

    Private Sub rbtFlipRotate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtFlipV.CheckedChanged, rbtFlipH.CheckedChanged, rbtRotate.CheckedChanged
        ' Both the button being unchecked and the one being checked raise this, so the panel
        ' always ends up matching rbtRotate's current state.
        pnlGradi.Enabled = rbtRotate.Checked
    End Sub

    Private Sub FlipRotate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TraduciForm()
    End Sub

    Private Sub TraduciForm()
        Me.Text = Messages.GetTraduzione("FlipRotate")
        GroupBox1.Text = Messages.GetTraduzione("FlipRotate")
        rbtFlipH.Text = Messages.GetTraduzione("FlipHorizontal")
        rbtFlipV.Text = Messages.GetTraduzione("FlipVertical")
        rbtRotate.Text = Messages.GetTraduzione("Rotate")
        btnOk.Text = Messages.GetTraduzione("FlipRotateOk")
        btnCancel.Text = Messages.GetTraduzione("FlipRotateCancel")
    End Sub

End Class
