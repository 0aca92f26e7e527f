Public Class StartTests

    <Fact>
    Public Sub StartTranslatesTheWindowAndListsTheStoredCalibrations()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain("Language=2", "Cal3=4. Ruler", "Scale3=12.5", "Unit3=mm", "SelectedCalibration=3")
                   Assert.Equal("QuaraNia", main.Text)
                   Assert.Equal(Ui.IniFile, main.tsslblIniFile.Text)
                   Assert.Equal("Titolo:", main.Title.Text)
                   Assert.Equal(20, main.SelectCalibration.Items.Count)
                   Assert.Equal("4. Ruler", main.SelectCalibration.SelectedItem)
                   Assert.Equal("1. [Vuota]", main.SelectCalibration.Items(0))
                   Assert.Equal(Date.Today.ToShortDateString(), main.txtDate.Text)
               End Sub)
    End Sub

End Class
