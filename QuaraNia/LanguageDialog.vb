''' <summary>
''' Lets the user pick a language from a combo box filled by Messages.GetLanguages. Combo positions
''' are zero-based while the stored language number is one-based, so both reading and saving shift
''' by one.
''' </summary>
Public Class LanguageDialog

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If cboLanguage.SelectedIndex = -1 Then
            MsgBox(Messages.GetMessage("msg22"), MsgBoxStyle.Information)
            Exit Sub
        End If

        'Salva la lingua impostata
        UserSettings.SetSelectedLanguage(cboLanguage.SelectedIndex + 1)
        My.Forms.Main.LoadLanguage()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub LanguageDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Titolo
        Me.Text = MyLibrary.GetAssemblyTitle

        'Lingue
        cboLanguage.Items.Clear()
        cboLanguage.Items.AddRange(Messages.GetLanguages())
        ' A stored 0 gives index -1, leaving nothing selected, which OK then rejects with msg22.
        cboLanguage.SelectedIndex = UserSettings.GetSelectedLanguage() - 1

    End Sub

End Class
